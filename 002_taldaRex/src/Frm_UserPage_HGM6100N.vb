Imports CommonPrj


Partial Public Class Frm_UserPage_HGM6100N
    Inherits Form

    ''' <summary>
    ''' Rebuilds the whole item tree from scratch in the current language. Nodes from any earlier
    ''' call, and any selection in them, are discarded. Each item pairs a numeric string key with a
    ''' sample line. Each group node, typed NoDragMove, has a name key that the child calls look up.
    ''' </summary>
    Private Sub LoadTreeview()

        ' Clear the TreeView each time the method is called. 
        Me.TreeView1.Nodes.Clear()

        ' Begin updating the TreeView. 
        Me.TreeView1.BeginUpdate()

        ' Language 0 builds the simplified Chinese tree, 2 the traditional Chinese tree, and every
        ' other value, 1 included, the English tree. The three branches are meant to stay in step:
        ' same group keys, same numeric item keys, same node types, same second arguments, with
        ' only the display text differing. A change made in one branch must be repeated in the
        ' other two.
        If Common.Language = 0 Then

            '状态 
            Call AddNode(TreeView1.Nodes, 0, Enum_NodeType.StatusRow, "1", "状态行")
            ' Status row "1", alarm page "255" and user page "254" are the only items placed
            ' directly at the root with no children. Every other root entry is a NoDragMove group.
            Call AddNode(TreeView1.Nodes, 0, Enum_NodeType.FullPage_Alarm, "255", "报警页")
            '用户信息页,缺失用到了发动机压力值
            Call AddNode(TreeView1.Nodes, 0, Enum_NodeType.FullPage_UserPage, "254", "用户信息页")
            '日期时间
            Call AddNode(TreeView1.Nodes, 0, Enum_NodeType.NoDragMove, "DateTime", "日期时间")
            ' Every group lookup such as TreeView1.Nodes("DateTime") returns Nothing if no node
            ' was added under that key. The following .Nodes would then throw before EndUpdate is
            ' reached. So each group must be added, spelled exactly like its lookup, before any of
            ' its children.
            Call AddNode(TreeView1.Nodes("DateTime").Nodes, 0, Enum_NodeType.FullRow_Value, "116", "2016-09-27 2 14:46:53 ")
            '发电
            Call AddNode(TreeView1.Nodes, 0, Enum_NodeType.NoDragMove, "Gen", "发电")

            'L-N
            Call AddNode(TreeView1.Nodes("Gen").Nodes, 0, Enum_NodeType.NoDragMove, "Gen3PPVolt", "发电三相相电压")
            ' Every FullRow_Str sample fills 22 columns when each Chinese character, ℃ and ° count
            ' as two columns and everything else as one. Here "发电" is 2 × 2 = 4, "(L-N)" is 5 and
            ' "220 220 220V " is 13, giving 22. Edited text must keep that total. The English
            ' "Gens" is also 4 columns, so the rest of the string stays unchanged.
            Call AddNode(TreeView1.Nodes("Gen").Nodes("Gen3PPVolt").Nodes, 0, Enum_NodeType.FullRow_Str, "2", "发电(L-N)220 220 220V ")
            ' Only the *_Icon items pass a non-zero second argument. Each reading family keeps one
            ' number: generator 1, mains 2, load 3, energy 4, maintenance time 5, speed 6, oil
            ' pressure 7, temperatures 8, levels 9, battery 10, run time 11, maintenance date 12.
            Call AddNode(TreeView1.Nodes("Gen").Nodes("Gen3PPVolt").Nodes, 1, Enum_NodeType.FullRow_Icon, "3", "(L-N)220 220 220V ")
            ' The value-only row keeps the readings in the same columns as the icon row above.
            ' Five spaces stand where "(L-N)" was, so both are 18 columns.
            Call AddNode(TreeView1.Nodes("Gen").Nodes("Gen3PPVolt").Nodes, 0, Enum_NodeType.FullRow_Value, "4", "     220 220 220V ")

            '2P3W
            Call AddNode(TreeView1.Nodes("Gen").Nodes, 0, Enum_NodeType.NoDragMove, "Gen2P3LVolt", "发电二相三线电压")
            ' In the two-phase three-wire sample the third figure is the sum of the first two: 110
            ' + 110 = 220.
            Call AddNode(TreeView1.Nodes("Gen").Nodes("Gen2P3LVolt").Nodes, 0, Enum_NodeType.FullRow_Str, "5", "发电     110 110 220V ")
            ' The generator two-phase three-wire icon row has no label text. It is 5 spaces plus
            ' "110 110 220V " (13 columns), 18 in all. That is the width of the "(L-N)" icon row
            ' under key 3, so the three figures fall in the same columns in both groups.
            Call AddNode(TreeView1.Nodes("Gen").Nodes("Gen2P3LVolt").Nodes, 1, Enum_NodeType.FullRow_Icon, "6", "     110 110 220V ")
            ' The value-only row repeats key 6's text character for character. The two items
            ' differ only in node type and in the second argument, 0 here against the generator
            ' number 1.
            Call AddNode(TreeView1.Nodes("Gen").Nodes("Gen2P3LVolt").Nodes, 0, Enum_NodeType.FullRow_Value, "7", "     110 110 220V ")

            '3P L-L
            Call AddNode(TreeView1.Nodes("Gen").Nodes, 0, Enum_NodeType.NoDragMove, "Gen3PLVolt", "发电三相线电压")
            ' The line-to-line sample follows from the line-to-neutral one: 220 × √3 ≈ 381.1,
            ' written as 380.
            Call AddNode(TreeView1.Nodes("Gen").Nodes("Gen3PLVolt").Nodes, 0, Enum_NodeType.FullRow_Str, "8", "发电(L-L)380 380 380V ")
            ' "(L-L)" is 5 columns, like "(L-N)", so this icon row is again 5 + 13 = 18 columns.
            ' It lines up with key 3 and with the value row below.
            Call AddNode(TreeView1.Nodes("Gen").Nodes("Gen3PLVolt").Nodes, 1, Enum_NodeType.FullRow_Icon, "9", "(L-L)380 380 380V ")
            ' Five spaces stand where "(L-L)" sits in key 9, giving the same 18 columns. The icon
            ' and value-only forms of the line voltage are therefore interchangeable in width.
            Call AddNode(TreeView1.Nodes("Gen").Nodes("Gen3PLVolt").Nodes, 0, Enum_NodeType.FullRow_Value, "10", "     380 380 380V ")

            'A相电压
            Call AddNode(TreeView1.Nodes("Gen").Nodes, 0, Enum_NodeType.NoDragMove, "GenAPVolt", "发电A相电压")
            ' "发电" 4 + "(L1-N)" 6 + 7 spaces + "220V " 5 = 22. "(L1-N)" is one column wider than
            ' "(L-N)", and the padding absorbs that column. The single reading ends where the
            ' third figure of key 2 ends.
            Call AddNode(TreeView1.Nodes("Gen").Nodes("GenAPVolt").Nodes, 0, Enum_NodeType.FullRow_Str, "11", "发电(L1-N)       220V ")
            ' This is the first group with half-row items. Every HalfRow_Str sample fills 11
            ' columns, half a full row: "发电" 4 + 2 spaces + "220V " 5 = 11. The half-row icon and
            ' value samples are shorter and differ in width from group to group.
            Call AddNode(TreeView1.Nodes("Gen").Nodes("GenAPVolt").Nodes, 0, Enum_NodeType.HalfRow_Str, "12", "发电  220V ")
            ' The A-phase half-row icon sample is 2 spaces + "220V " 5 = 7 columns, four narrower
            ' than the 11-column HalfRow_Str above it.
            Call AddNode(TreeView1.Nodes("Gen").Nodes("GenAPVolt").Nodes, 1, Enum_NodeType.HalfRow_Icon, "13", "  220V ")
            ' Same 7-column text as key 13, passed with 0 instead of the generator number 1.
            Call AddNode(TreeView1.Nodes("Gen").Nodes("GenAPVolt").Nodes, 0, Enum_NodeType.HalfRow_Value, "14", "  220V ")

            '平均相电压
            Call AddNode(TreeView1.Nodes("Gen").Nodes, 0, Enum_NodeType.NoDragMove, "GenAveragePVolt", "发电平均相电压")
            ' The average of the three 220 V phase samples is again 220, so this group agrees with
            ' Gen3PPVolt.
            Call AddNode(TreeView1.Nodes("Gen").Nodes("GenAveragePVolt").Nodes, 0, Enum_NodeType.FullRow_Str, "15", "发电(LN AVG)     220V ")
            ' Same text as key 12. In the tree only the group caption tells the phase-average half
            ' row from the A-phase one.
            Call AddNode(TreeView1.Nodes("Gen").Nodes("GenAveragePVolt").Nodes, 0, Enum_NodeType.HalfRow_Str, "16", "发电  220V ")
            ' This icon sample is 3 spaces + "220V " 5 = 8 columns, one wider than the A-phase
            ' icon under key 13.
            Call AddNode(TreeView1.Nodes("Gen").Nodes("GenAveragePVolt").Nodes, 1, Enum_NodeType.HalfRow_Icon, "17", "   220V ")
            ' Value-only twin of key 17, also 8 columns.
            Call AddNode(TreeView1.Nodes("Gen").Nodes("GenAveragePVolt").Nodes, 0, Enum_NodeType.HalfRow_Value, "18", "   220V ")

            '平均线电压
            Call AddNode(TreeView1.Nodes("Gen").Nodes, 0, Enum_NodeType.NoDragMove, "GenAverageLVolt", "发电平均线电压")
            ' The average of the three 380 V line samples is again 380, matching Gen3PLVolt.
            Call AddNode(TreeView1.Nodes("Gen").Nodes("GenAverageLVolt").Nodes, 0, Enum_NodeType.FullRow_Str, "19", "发电(LL AVG)     380V ")
            ' "发电" 4 + 2 spaces + "380V " 5 = 11, the half-row width, the same split as key 16
            ' with 380 in place of 220.
            Call AddNode(TreeView1.Nodes("Gen").Nodes("GenAverageLVolt").Nodes, 0, Enum_NodeType.HalfRow_Str, "20", "发电  380V ")
            ' 3 spaces + "380V " 5 = 8 columns, the same width as the phase-average icon under key
            ' 17.
            Call AddNode(TreeView1.Nodes("Gen").Nodes("GenAverageLVolt").Nodes, 1, Enum_NodeType.HalfRow_Icon, "21", "   380V ")
            ' Value-only twin of key 21, 8 columns.
            Call AddNode(TreeView1.Nodes("Gen").Nodes("GenAverageLVolt").Nodes, 0, Enum_NodeType.HalfRow_Value, "22", "   380V ")

            '频率
            Call AddNode(TreeView1.Nodes("Gen").Nodes, 0, Enum_NodeType.NoDragMove, "GenFrequency", "发电频率")
            ' Frequency has no HalfRow_Str, and key 24 is used nowhere in this tree. The full row
            ' counts "发电频率" 8 + ":" 1 + 2 spaces + "50.0Hz" 6 + 5 trailing spaces = 22.
            Call AddNode(TreeView1.Nodes("Gen").Nodes("GenFrequency").Nodes, 0, Enum_NodeType.FullRow_Str, "23", "发电频率:  50.0Hz     ")
            ' " 50.0Hz " is 1 + 6 + 1 = 8 columns. With no HalfRow_Str in this group, the only
            ' half-row forms are this icon item and the value item below.
            Call AddNode(TreeView1.Nodes("Gen").Nodes("GenFrequency").Nodes, 1, Enum_NodeType.HalfRow_Icon, "25", " 50.0Hz ")
            ' Same 8-column text as key 25, with second argument 0.
            Call AddNode(TreeView1.Nodes("Gen").Nodes("GenFrequency").Nodes, 0, Enum_NodeType.HalfRow_Value, "26", " 50.0Hz ")
            '相序
            Call AddNode(TreeView1.Nodes("Gen").Nodes, 0, Enum_NodeType.NoDragMove, "GenPhase", "发电相序")
            ' The three sample angles are spaced 360 / 3 = 120 degrees apart. Each ° counts as two
            ' columns: "相序" 4 + 5 spaces + "0°120°240°" 13 = 22.
            Call AddNode(TreeView1.Nodes("Gen").Nodes("GenPhase").Nodes, 0, Enum_NodeType.FullRow_Str, "27", "相序     0°120°240°")
            ' 3 spaces + "0°120°240°" 13 = 16 columns, each ° counted as two. Unlike most samples,
            ' this one ends without a trailing space.
            Call AddNode(TreeView1.Nodes("Gen").Nodes("GenPhase").Nodes, 1, Enum_NodeType.FullRow_Icon, "28", "   0°120°240°")
            ' Value-only copy of key 28, also 16 columns. The phase-sequence group offers full-row
            ' forms only and has no half-row item.
            Call AddNode(TreeView1.Nodes("Gen").Nodes("GenPhase").Nodes, 0, Enum_NodeType.FullRow_Value, "29", "   0°120°240°")

            '市电
            Call AddNode(TreeView1.Nodes, 0, Enum_NodeType.NoDragMove, "Mains", "市电")

            'L-N
            Call AddNode(TreeView1.Nodes("Mains").Nodes, 0, Enum_NodeType.NoDragMove, "Mains3PPVolt", "市电三相相电压")
            ' Mains item keys start at 33. Keys 30 to 32 appear nowhere in this tree. The mains
            ' icon items all use 2.
            Call AddNode(TreeView1.Nodes("Mains").Nodes("Mains3PPVolt").Nodes, 0, Enum_NodeType.FullRow_Str, "33", "市电(L-N)220 220 220V ")
            ' Same 18-column text as generator key 3. Only the key, 34, and the mains number 2
            ' distinguish the mains icon row.
            Call AddNode(TreeView1.Nodes("Mains").Nodes("Mains3PPVolt").Nodes, 2, Enum_NodeType.FullRow_Icon, "34", "(L-N)220 220 220V ")
            ' Text identical to generator key 4. The mains value row differs only in its key.
            Call AddNode(TreeView1.Nodes("Mains").Nodes("Mains3PPVolt").Nodes, 0, Enum_NodeType.FullRow_Value, "35", "     220 220 220V ")

            '2P3W
            Call AddNode(TreeView1.Nodes("Mains").Nodes, 0, Enum_NodeType.NoDragMove, "Mains2P3LVolt", "市电二相三线电压")
            ' "市电" 4 + 5 spaces + "110 110 220V " 13 = 22, the same split as generator key 5.
            Call AddNode(TreeView1.Nodes("Mains").Nodes("Mains2P3LVolt").Nodes, 0, Enum_NodeType.FullRow_Str, "36", "市电     110 110 220V ")
            ' 5 spaces + 13 = 18 columns, in line with key 34 above it.
            Call AddNode(TreeView1.Nodes("Mains").Nodes("Mains2P3LVolt").Nodes, 2, Enum_NodeType.FullRow_Icon, "37", "     110 110 220V ")
            ' Value-only copy of key 37's text, with 0 as second argument.
            Call AddNode(TreeView1.Nodes("Mains").Nodes("Mains2P3LVolt").Nodes, 0, Enum_NodeType.FullRow_Value, "38", "     110 110 220V ")

            '3P L-L
            Call AddNode(TreeView1.Nodes("Mains").Nodes, 0, Enum_NodeType.NoDragMove, "Mains3PLVolt", "市电三相线电压")
            ' "市电" 4 + "(L-L)" 5 + "380 380 380V " 13 = 22. It mirrors generator key 8, with only
            ' the label characters changed.
            Call AddNode(TreeView1.Nodes("Mains").Nodes("Mains3PLVolt").Nodes, 0, Enum_NodeType.FullRow_Str, "39", "市电(L-L)380 380 380V ")
            ' 18 columns, mirroring generator key 9 with mains number 2.
            Call AddNode(TreeView1.Nodes("Mains").Nodes("Mains3PLVolt").Nodes, 2, Enum_NodeType.FullRow_Icon, "40", "(L-L)380 380 380V ")
            ' Mirrors generator key 10, 5 spaces in place of "(L-L)" for 18 columns.
            Call AddNode(TreeView1.Nodes("Mains").Nodes("Mains3PLVolt").Nodes, 0, Enum_NodeType.FullRow_Value, "41", "     380 380 380V ")

            'A相电压
            Call AddNode(TreeView1.Nodes("Mains").Nodes, 0, Enum_NodeType.NoDragMove, "MainsAPVolt", "市电A相电压")
            ' Same 4 + 6 + 7 + 5 = 22 split as generator key 11.
            Call AddNode(TreeView1.Nodes("Mains").Nodes("MainsAPVolt").Nodes, 0, Enum_NodeType.FullRow_Str, "42", "市电(L1-N)       220V ")
            ' "市电" 4 + 2 spaces + "220V " 5 = 11, the half-row width.
            Call AddNode(TreeView1.Nodes("Mains").Nodes("MainsAPVolt").Nodes, 0, Enum_NodeType.HalfRow_Str, "43", "市电  220V ")
            ' 3 spaces + "220V " 5 = 8 columns. The generator A-phase icon under key 13 has only 2
            ' leading spaces, so the two icon samples differ in width by one.
            Call AddNode(TreeView1.Nodes("Mains").Nodes("MainsAPVolt").Nodes, 2, Enum_NodeType.HalfRow_Icon, "44", "   220V ")
            ' Value-only twin of key 44, 8 columns.
            Call AddNode(TreeView1.Nodes("Mains").Nodes("MainsAPVolt").Nodes, 0, Enum_NodeType.HalfRow_Value, "45", "   220V ")

            '平均相电压
            Call AddNode(TreeView1.Nodes("Mains").Nodes, 0, Enum_NodeType.NoDragMove, "MainsAveragePVolt", "市电平均相电压")
            ' "市电" 4 + "(LN AVG)" 8 + 5 spaces + "220V " 5 = 22.
            Call AddNode(TreeView1.Nodes("Mains").Nodes("MainsAveragePVolt").Nodes, 0, Enum_NodeType.FullRow_Str, "46", "市电(LN AVG)     220V ")
            ' Same 11-column text as key 43. Only the group caption separates the average and
            ' A-phase half rows.
            Call AddNode(TreeView1.Nodes("Mains").Nodes("MainsAveragePVolt").Nodes, 0, Enum_NodeType.HalfRow_Str, "47", "市电  220V ")
            ' 8 columns, matching generator key 17 apart from the mains number 2.
            Call AddNode(TreeView1.Nodes("Mains").Nodes("MainsAveragePVolt").Nodes, 2, Enum_NodeType.HalfRow_Icon, "48", "   220V ")
            ' Value-only twin of key 48.
            Call AddNode(TreeView1.Nodes("Mains").Nodes("MainsAveragePVolt").Nodes, 0, Enum_NodeType.HalfRow_Value, "49", "   220V ")

            '平均线电压
            Call AddNode(TreeView1.Nodes("Mains").Nodes, 0, Enum_NodeType.NoDragMove, "MainsAverageLVolt", "市电平均线电压")
            ' "市电" 4 + "(LL AVG)" 8 + 5 spaces + "380V " 5 = 22.
            Call AddNode(TreeView1.Nodes("Mains").Nodes("MainsAverageLVolt").Nodes, 0, Enum_NodeType.FullRow_Str, "50", "市电(LL AVG)     380V ")
            ' 11-column half row, mirroring generator key 20.
            Call AddNode(TreeView1.Nodes("Mains").Nodes("MainsAverageLVolt").Nodes, 0, Enum_NodeType.HalfRow_Str, "51", "市电  380V ")
            ' 3 spaces + "380V " 5 = 8 columns, with mains number 2.
            Call AddNode(TreeView1.Nodes("Mains").Nodes("MainsAverageLVolt").Nodes, 2, Enum_NodeType.HalfRow_Icon, "52", "   380V ")
            ' Value-only twin of key 52.
            Call AddNode(TreeView1.Nodes("Mains").Nodes("MainsAverageLVolt").Nodes, 0, Enum_NodeType.HalfRow_Value, "53", "   380V ")

            '频率
            Call AddNode(TreeView1.Nodes("Mains").Nodes, 0, Enum_NodeType.NoDragMove, "MainsFrequency", "市电频率")
            ' "市电频率" 8 + ":" 1 + 2 spaces + "50.0Hz" 6 + 5 trailing spaces = 22, the same split as
            ' generator key 23.
            Call AddNode(TreeView1.Nodes("Mains").Nodes("MainsFrequency").Nodes, 0, Enum_NodeType.FullRow_Str, "54", "市电频率:  50.0Hz     ")
            ' Like the generator frequency, mains frequency has no HalfRow_Str, and key 55 is used
            ' nowhere.
            Call AddNode(TreeView1.Nodes("Mains").Nodes("MainsFrequency").Nodes, 2, Enum_NodeType.HalfRow_Icon, "56", " 50.0Hz ")
            ' Same 8-column text as key 56, passed with 0.
            Call AddNode(TreeView1.Nodes("Mains").Nodes("MainsFrequency").Nodes, 0, Enum_NodeType.HalfRow_Value, "57", " 50.0Hz ")
            '相序
            Call AddNode(TreeView1.Nodes("Mains").Nodes, 0, Enum_NodeType.NoDragMove, "MainsPhase", "市电相序")
            ' Same 22-column phase-sequence layout as key 27, with the icon item using the mains
            ' number 2.
            Call AddNode(TreeView1.Nodes("Mains").Nodes("MainsPhase").Nodes, 0, Enum_NodeType.FullRow_Str, "58", "相序     0°120°240°")
            ' 16 columns like generator key 28, with mains number 2 as the second argument.
            Call AddNode(TreeView1.Nodes("Mains").Nodes("MainsPhase").Nodes, 2, Enum_NodeType.FullRow_Icon, "59", "   0°120°240°")
            ' Value-only copy of key 59. Like the generator phase group, this one has no half-row
            ' items.
            Call AddNode(TreeView1.Nodes("Mains").Nodes("MainsPhase").Nodes, 0, Enum_NodeType.FullRow_Value, "60", "   0°120°240°")

            '负载
            Call AddNode(TreeView1.Nodes, 0, Enum_NodeType.NoDragMove, "Load", "负载")

            '3Pcurrent
            Call AddNode(TreeView1.Nodes("Load").Nodes, 0, Enum_NodeType.NoDragMove, "Load3PCurrent", "负载三相电流")
            ' Load keys start at 64, and 61 to 63 appear nowhere in this tree. "电流" 4 + 2 spaces +
            ' "0.0  0.0  0.0 A " 16 = 22. The load icon items all use 3.
            Call AddNode(TreeView1.Nodes("Load").Nodes("Load3PCurrent").Nodes, 0, Enum_NodeType.FullRow_Str, "64", "电流  0.0  0.0  0.0 A ")
            ' One leading space + "0.0  0.0  0.0 A " 16 = 17 columns. The leading space takes the
            ' place of the label's trailing pad, so the figures keep their positions.
            Call AddNode(TreeView1.Nodes("Load").Nodes("Load3PCurrent").Nodes, 3, Enum_NodeType.FullRow_Icon, "65", " 0.0  0.0  0.0 A ")
            ' Same 17 columns as key 65, with 0 in place of the load number 3.
            Call AddNode(TreeView1.Nodes("Load").Nodes("Load3PCurrent").Nodes, 0, Enum_NodeType.FullRow_Value, "66", " 0.0  0.0  0.0 A ")

            '2P3Wcurrent
            Call AddNode(TreeView1.Nodes("Load").Nodes, 0, Enum_NodeType.NoDragMove, "Load2PCurrent", "负载二相三线电流")
            ' The two-phase three-wire current keeps the same three-figure layout as the
            ' three-phase row, under keys 67 to 69.
            Call AddNode(TreeView1.Nodes("Load").Nodes("Load2PCurrent").Nodes, 0, Enum_NodeType.FullRow_Str, "67", "电流  0.0  0.0  0.0 A ")
            ' Same text and width as key 65. Only key 68 and the group caption separate this icon
            ' row from the three-phase one.
            Call AddNode(TreeView1.Nodes("Load").Nodes("Load2PCurrent").Nodes, 3, Enum_NodeType.FullRow_Icon, "68", " 0.0  0.0  0.0 A ")
            ' Same text as key 66 apart from the key.
            Call AddNode(TreeView1.Nodes("Load").Nodes("Load2PCurrent").Nodes, 0, Enum_NodeType.FullRow_Value, "69", " 0.0  0.0  0.0 A ")

            '最大电流
            Call AddNode(TreeView1.Nodes("Load").Nodes, 0, Enum_NodeType.NoDragMove, "LoadMaxCurrent", "负载最大电流")
            ' "电流" 4 + "(MAX)" 5 + 7 spaces + "0.0 A " 6 = 22. The half-row form "电流 0.0 A " is
            ' 11.
            Call AddNode(TreeView1.Nodes("Load").Nodes("LoadMaxCurrent").Nodes, 0, Enum_NodeType.FullRow_Str, "70", "电流(MAX)       0.0 A ")
            ' "电流 0.0 A " is 11 columns: label 4, one space, then "0.0 A " 6.
            Call AddNode(TreeView1.Nodes("Load").Nodes("LoadMaxCurrent").Nodes, 0, Enum_NodeType.HalfRow_Str, "71", "电流 0.0 A ")
            ' 2 spaces + "0.0 A " 6 = 8 columns.
            Call AddNode(TreeView1.Nodes("Load").Nodes("LoadMaxCurrent").Nodes, 3, Enum_NodeType.HalfRow_Icon, "72", "  0.0 A ")
            ' Value-only twin of key 72, 8 columns.
            Call AddNode(TreeView1.Nodes("Load").Nodes("LoadMaxCurrent").Nodes, 0, Enum_NodeType.HalfRow_Value, "73", "  0.0 A ")

            '相电流
            Call AddNode(TreeView1.Nodes("Load").Nodes, 0, Enum_NodeType.NoDragMove, "LoadAPCurrent", "负载A相电流")
            ' "电流" 4 + "(L1)" 4 + 8 spaces + "0.0 A " 6 = 22.
            Call AddNode(TreeView1.Nodes("Load").Nodes("LoadAPCurrent").Nodes, 0, Enum_NodeType.FullRow_Str, "74", "电流(L1)        0.0 A ")
            ' Same 11-column text as key 71, so the max and A-phase currents look alike in
            ' half-row form and only the group tells them apart.
            Call AddNode(TreeView1.Nodes("Load").Nodes("LoadAPCurrent").Nodes, 0, Enum_NodeType.HalfRow_Str, "75", "电流 0.0 A ")
            ' " 0.0 A " is 7 columns, one narrower than the max-current icon under key 72.
            Call AddNode(TreeView1.Nodes("Load").Nodes("LoadAPCurrent").Nodes, 3, Enum_NodeType.HalfRow_Icon, "76", " 0.0 A ")
            ' Value-only twin of key 76, 7 columns.
            Call AddNode(TreeView1.Nodes("Load").Nodes("LoadAPCurrent").Nodes, 0, Enum_NodeType.HalfRow_Value, "77", " 0.0 A ")

            '3Pkw
            Call AddNode(TreeView1.Nodes("Load").Nodes, 0, Enum_NodeType.NoDragMove, "Load3PkW", "负载三相有功功率")
            ' "有功" 4 + "    0    0    0kW " 18 = 22. The three figures are whole numbers, unlike
            ' the one-decimal totals below.
            Call AddNode(TreeView1.Nodes("Load").Nodes("Load3PkW").Nodes, 0, Enum_NodeType.FullRow_Str, "78", "有功    0    0    0kW ")
            ' "   0    0    0kW " is 17 columns, one leading space fewer than the 18 that follow
            ' "有功" in key 78.
            Call AddNode(TreeView1.Nodes("Load").Nodes("Load3PkW").Nodes, 3, Enum_NodeType.FullRow_Icon, "79", "   0    0    0kW ")
            ' Same 17 columns as key 79.
            Call AddNode(TreeView1.Nodes("Load").Nodes("Load3PkW").Nodes, 0, Enum_NodeType.FullRow_Value, "80", "   0    0    0kW ")

            '总有功功率
            Call AddNode(TreeView1.Nodes("Load").Nodes, 0, Enum_NodeType.NoDragMove, "LoadTotalkW", "负载总有功功率")
            ' Key 90 follows 80, and 81 to 89 appear nowhere in this tree. This row carries two
            ' readings, kW and percent: 4 + 1 + "0.0kW" 5 + 9 spaces + "0% " 3 = 22.
            Call AddNode(TreeView1.Nodes("Load").Nodes("LoadTotalkW").Nodes, 0, Enum_NodeType.FullRow_Str, "90", "功率 0.0kW         0% ")
            ' "功率" 4 + 1 space + "0.0kW" 5 + 1 trailing space = 11.
            Call AddNode(TreeView1.Nodes("Load").Nodes("LoadTotalkW").Nodes, 0, Enum_NodeType.HalfRow_Str, "91", "功率 0.0kW ")
            ' 2 spaces + "0.0kW " 6 = 8. The icon form shows kW alone and drops the percentage
            ' that key 93 carries.
            Call AddNode(TreeView1.Nodes("Load").Nodes("LoadTotalkW").Nodes, 3, Enum_NodeType.HalfRow_Icon, "92", "  0.0kW ")
            ' Unlike the other half-row values, this one packs both readings into "0.0kW  0% " (10
            ' columns).
            Call AddNode(TreeView1.Nodes("Load").Nodes("LoadTotalkW").Nodes, 0, Enum_NodeType.HalfRow_Value, "93", "0.0kW  0% ")

            '总无功功率
            Call AddNode(TreeView1.Nodes("Load").Nodes, 0, Enum_NodeType.NoDragMove, "LoadTotalkvar", "负载总无功功率")
            ' The row has no trailing space because "kvar" is one letter longer than "kW" or
            ' "kVA": "功率" 4 + 11 spaces + "0.0kvar" 7 = 22.
            Call AddNode(TreeView1.Nodes("Load").Nodes("LoadTotalkvar").Nodes, 0, Enum_NodeType.FullRow_Str, "94", "功率           0.0kvar")
            ' "Q" 1 + 3 spaces + "0.0kvar" 7 = 11, the half-row width.
            Call AddNode(TreeView1.Nodes("Load").Nodes("LoadTotalkvar").Nodes, 0, Enum_NodeType.HalfRow_Str, "95", "Q   0.0kvar")
            ' 1 space + "0.0kvar" 7 = 8 columns with no trailing space, for the same reason as key
            ' 94.
            Call AddNode(TreeView1.Nodes("Load").Nodes("LoadTotalkvar").Nodes, 3, Enum_NodeType.HalfRow_Icon, "96", " 0.0kvar")
            ' Value-only twin of key 96.
            Call AddNode(TreeView1.Nodes("Load").Nodes("LoadTotalkvar").Nodes, 0, Enum_NodeType.HalfRow_Value, "97", " 0.0kvar")

            '总视在功率
            Call AddNode(TreeView1.Nodes("Load").Nodes, 0, Enum_NodeType.NoDragMove, "LoadTotalkVA", "负载总视在功率")
            ' "功率" 4 + 11 spaces + "0.0kVA " 7 = 22. "kVA" has three letters, so the trailing
            ' space returns compared with the kvar row.
            Call AddNode(TreeView1.Nodes("Load").Nodes("LoadTotalkVA").Nodes, 0, Enum_NodeType.FullRow_Str, "98", "功率           0.0kVA ")
            ' "PS" 2 + 2 spaces + "0.0kVA " 7 = 11, the half-row width.
            Call AddNode(TreeView1.Nodes("Load").Nodes("LoadTotalkVA").Nodes, 0, Enum_NodeType.HalfRow_Str, "99", "PS  0.0kVA ")
            ' " 0.0kVA " is 1 + 6 + 1 = 8 columns, the same width as the kvar icon under key 96.
            Call AddNode(TreeView1.Nodes("Load").Nodes("LoadTotalkVA").Nodes, 3, Enum_NodeType.HalfRow_Icon, "100", " 0.0kVA ")
            ' Value-only twin of key 100.
            Call AddNode(TreeView1.Nodes("Load").Nodes("LoadTotalkVA").Nodes, 0, Enum_NodeType.HalfRow_Value, "101", " 0.0kVA ")

            '平均功率因数
            Call AddNode(TreeView1.Nodes("Load").Nodes, 0, Enum_NodeType.NoDragMove, "LoadAveragePF", "负载平均功率因数")
            ' Power factor has no icon item, and key 104 is used nowhere. "PF" 2 + 12 spaces +
            ' "0.00" 4 + 4 trailing spaces = 22.
            Call AddNode(TreeView1.Nodes("Load").Nodes("LoadAveragePF").Nodes, 0, Enum_NodeType.FullRow_Str, "102", "PF            0.00    ")
            ' "PF" 2 + 2 spaces + "0.00" 4 + 3 trailing spaces = 11.
            Call AddNode(TreeView1.Nodes("Load").Nodes("LoadAveragePF").Nodes, 0, Enum_NodeType.HalfRow_Str, "103", "PF  0.00   ")
            ' Four spaces replace "PF" and its two spaces, so "0.00" stays in the same columns as
            ' in key 103 and the row still totals 11.
            Call AddNode(TreeView1.Nodes("Load").Nodes("LoadAveragePF").Nodes, 0, Enum_NodeType.HalfRow_Value, "105", "    0.00   ")

            '负载百分比   
            '1*HalfRow_Str + 2*Values,但是没法对齐,考虑问题
            Call AddNode(TreeView1.Nodes("Load").Nodes, 0, Enum_NodeType.NoDragMove, "LoadPCT", "负载百分比")
            ' "功率" 4 + 13 spaces + "100% " 5 = 22. The half-row form "功率  100% " is 11.
            Call AddNode(TreeView1.Nodes("Load").Nodes("LoadPCT").Nodes, 0, Enum_NodeType.FullRow_Str, "106", "功率             100% ")
            ' "功率" is also the label of keys 90, 94 and 98, so in full or half-row form only the
            ' unit or the "%" tells these load rows apart.
            Call AddNode(TreeView1.Nodes("Load").Nodes("LoadPCT").Nodes, 0, Enum_NodeType.HalfRow_Str, "107", "功率  100% ")
            ' " 100% " is 6 columns: one space, the three-digit percentage, "%" and a trailing
            ' space.
            Call AddNode(TreeView1.Nodes("Load").Nodes("LoadPCT").Nodes, 3, Enum_NodeType.HalfRow_Icon, "108", " 100% ")
            ' Value-only twin of key 108, 6 columns.
            Call AddNode(TreeView1.Nodes("Load").Nodes("LoadPCT").Nodes, 0, Enum_NodeType.HalfRow_Value, "109", " 100% ")

            '累计电能
            Call AddNode(TreeView1.Nodes("Load").Nodes, 0, Enum_NodeType.NoDragMove, "LoadkWh", "累计电能")
            ' Energy is the only load reading with icon number 4 rather than 3. "累计电能" 8 + 7
            ' spaces + "0.0kWh " 7 = 22.
            Call AddNode(TreeView1.Nodes("Load").Nodes("LoadkWh").Nodes, 0, Enum_NodeType.FullRow_Str, "110", "累计电能       0.0kWh ")
            ' 11 spaces + "0.0kWh " 7 = 18 columns, the same width as the voltage icon rows, with
            ' energy number 4.
            Call AddNode(TreeView1.Nodes("Load").Nodes("LoadkWh").Nodes, 4, Enum_NodeType.FullRow_Icon, "111", "           0.0kWh ")
            ' Same 18 columns as key 111, second argument 0.
            Call AddNode(TreeView1.Nodes("Load").Nodes("LoadkWh").Nodes, 0, Enum_NodeType.FullRow_Value, "112", "           0.0kWh ")

            '发动机
            Call AddNode(TreeView1.Nodes, 0, Enum_NodeType.NoDragMove, "Engine", "发动机")


            '发动机速度
            Call AddNode(TreeView1.Nodes("Engine").Nodes, 0, Enum_NodeType.NoDragMove, "EngineSpeed", "发动机转速")
            ' Engine keys start at 120. Of the keys in between, 113 to 115 appear nowhere, while
            ' 116 to 119 are the date and maintenance items. Speed has no HalfRow_Str, so 121 is
            ' unused. Its icon uses 6.
            Call AddNode(TreeView1.Nodes("Engine").Nodes("EngineSpeed").Nodes, 0, Enum_NodeType.FullRow_Str, "120", "发动机转速    1500RPM ")
            ' "1500RPM " is 4 + 3 + 1 = 8 columns with no leading space. The four-digit sample
            ' takes the column a leading pad would otherwise use.
            Call AddNode(TreeView1.Nodes("Engine").Nodes("EngineSpeed").Nodes, 6, Enum_NodeType.HalfRow_Icon, "122", "1500RPM ")
            ' Value-only twin of key 122.
            Call AddNode(TreeView1.Nodes("Engine").Nodes("EngineSpeed").Nodes, 0, Enum_NodeType.HalfRow_Value, "123", "1500RPM ")

            '机油压力 
            Call AddNode(TreeView1.Nodes("Engine").Nodes, 0, Enum_NodeType.NoDragMove, "OilPressure", "机油压力")
            ' The oil pressure group is the only one with two FullRow_Str items. Key 125 carries
            ' the same reading in other units: 500 kPa ÷ 100 = 5.0 bar, and 500 × 0.145038 ≈ 72.5
            ' psi. Changing the sample in 124 means recomputing 125.
            Call AddNode(TreeView1.Nodes("Engine").Nodes("OilPressure").Nodes, 0, Enum_NodeType.FullRow_Str, "124", "机油压力       500kPa ")
            ' This row is 20 columns wide ("  72.5psi" 9 + 4 spaces + "5.0bar " 7). It is the only
            ' FullRow_Str in the tree that is not 22.
            Call AddNode(TreeView1.Nodes("Engine").Nodes("OilPressure").Nodes, 0, Enum_NodeType.FullRow_Str, "125", "  72.5psi    5.0bar ")
            ' " 500kPa " is 1 + 6 + 1 = 8 columns. The icon item shows kPa only, not the psi and
            ' bar of key 125.
            Call AddNode(TreeView1.Nodes("Engine").Nodes("OilPressure").Nodes, 7, Enum_NodeType.HalfRow_Icon, "126", " 500kPa ")
            ' Value-only twin of key 126.
            Call AddNode(TreeView1.Nodes("Engine").Nodes("OilPressure").Nodes, 0, Enum_NodeType.HalfRow_Value, "127", " 500kPa ")

            '冷却液温度
            Call AddNode(TreeView1.Nodes("Engine").Nodes, 0, Enum_NodeType.NoDragMove, "WaterTemperature", "冷却液温度")
            ' Coolant and oil temperature share icon number 8. Keys 129 and 133 appear nowhere.
            ' "冷却液温度" 10 + 7 spaces + "40℃ " 5 = 22.
            Call AddNode(TreeView1.Nodes("Engine").Nodes("WaterTemperature").Nodes, 0, Enum_NodeType.FullRow_Str, "128", "冷却液温度       40℃ ")
            ' " 40℃ " is 1 + 2 + 2 + 1 = 6 columns, with ℃ counted as two.
            Call AddNode(TreeView1.Nodes("Engine").Nodes("WaterTemperature").Nodes, 8, Enum_NodeType.HalfRow_Icon, "130", " 40℃ ")
            ' Value-only twin of key 130.
            Call AddNode(TreeView1.Nodes("Engine").Nodes("WaterTemperature").Nodes, 0, Enum_NodeType.HalfRow_Value, "131", " 40℃ ")

            '机油温度
            Call AddNode(TreeView1.Nodes("Engine").Nodes, 0, Enum_NodeType.NoDragMove, "OilTemperature", "机油温度")
            ' Same layout as coolant temperature. "机油温度" 8 + 9 spaces + "40℃ " 5 = 22.
            Call AddNode(TreeView1.Nodes("Engine").Nodes("OilTemperature").Nodes, 0, Enum_NodeType.FullRow_Str, "132", "机油温度         40℃ ")
            ' Same 6-column text and the same icon number 8 as key 130. The two temperature icon
            ' items differ only by key and group.
            Call AddNode(TreeView1.Nodes("Engine").Nodes("OilTemperature").Nodes, 8, Enum_NodeType.HalfRow_Icon, "134", " 40℃ ")
            ' Same text as key 131.
            Call AddNode(TreeView1.Nodes("Engine").Nodes("OilTemperature").Nodes, 0, Enum_NodeType.HalfRow_Value, "135", " 40℃ ")

            '燃料液位，无单位
            Call AddNode(TreeView1.Nodes("Engine").Nodes, 0, Enum_NodeType.NoDragMove, "FuelLevel", "燃油位")
            ' Fuel and coolant level share icon number 9. Keys 137 and 141 appear nowhere. "燃油位" 6
            ' + 12 spaces + "80% " 4 = 22.
            Call AddNode(TreeView1.Nodes("Engine").Nodes("FuelLevel").Nodes, 0, Enum_NodeType.FullRow_Str, "136", "燃油位            80% ")
            ' " 80% " is 5 columns.
            Call AddNode(TreeView1.Nodes("Engine").Nodes("FuelLevel").Nodes, 9, Enum_NodeType.HalfRow_Icon, "138", " 80% ")
            ' Value-only twin of key 138.
            Call AddNode(TreeView1.Nodes("Engine").Nodes("FuelLevel").Nodes, 0, Enum_NodeType.HalfRow_Value, "139", " 80% ")

            '冷却液位，无单位
            Call AddNode(TreeView1.Nodes("Engine").Nodes, 0, Enum_NodeType.NoDragMove, "CoolantLevel", "冷却液位")
            ' Same 22-column level layout as fuel level: "冷却液位" 8 + 10 spaces + "80% " 4.
            Call AddNode(TreeView1.Nodes("Engine").Nodes("CoolantLevel").Nodes, 0, Enum_NodeType.FullRow_Str, "140", "冷却液位          80% ")
            ' Same text and icon number 9 as key 138. The fuel and coolant level icon items differ
            ' only by key and group.
            Call AddNode(TreeView1.Nodes("Engine").Nodes("CoolantLevel").Nodes, 9, Enum_NodeType.HalfRow_Icon, "142", " 80% ")
            ' Same text as key 139.
            Call AddNode(TreeView1.Nodes("Engine").Nodes("CoolantLevel").Nodes, 0, Enum_NodeType.HalfRow_Value, "143", " 80% ")

            '启动电池
            Call AddNode(TreeView1.Nodes("Engine").Nodes, 0, Enum_NodeType.NoDragMove, "PlantBattery", "电池电压")
            ' Battery is the only engine reading with a HalfRow_Str. "电池" 4 + 12 spaces + "27.6V "
            ' 6 = 22. The half row "电池 27.6V " is 11. Its icon uses 10.
            Call AddNode(TreeView1.Nodes("Engine").Nodes("PlantBattery").Nodes, 0, Enum_NodeType.FullRow_Str, "144", "电池            27.6V ")
            Call AddNode(TreeView1.Nodes("Engine").Nodes("PlantBattery").Nodes, 0, Enum_NodeType.HalfRow_Str, "145", "电池 27.6V ")
            ' " 27.6V " is 7 columns.
            Call AddNode(TreeView1.Nodes("Engine").Nodes("PlantBattery").Nodes, 10, Enum_NodeType.HalfRow_Icon, "146", " 27.6V ")
            ' Value-only twin of key 146.
            Call AddNode(TreeView1.Nodes("Engine").Nodes("PlantBattery").Nodes, 0, Enum_NodeType.HalfRow_Value, "147", " 27.6V ")

            '充电机
            Call AddNode(TreeView1.Nodes("Engine").Nodes, 0, Enum_NodeType.NoDragMove, "ChargerVoltage", "充电机电压")
            ' The charger has no icon item, and key 150 is used nowhere. "充电机" 6 + 10 spaces +
            ' "27.6V " 6 = 22.
            Call AddNode(TreeView1.Nodes("Engine").Nodes("ChargerVoltage").Nodes, 0, Enum_NodeType.FullRow_Str, "148", "充电机          27.6V ")
            ' No space separates label and value because "充电机" 6 + "27.6V" 5 already fills the 11
            ' half-row columns.
            Call AddNode(TreeView1.Nodes("Engine").Nodes("ChargerVoltage").Nodes, 0, Enum_NodeType.HalfRow_Str, "149", "充电机27.6V")
            ' Same 7-column text as key 147. With no icon item here, this is the charger's only
            ' half-row form without a label.
            Call AddNode(TreeView1.Nodes("Engine").Nodes("ChargerVoltage").Nodes, 0, Enum_NodeType.HalfRow_Value, "151", " 27.6V ")

            '发动机累计开机次数
            Call AddNode(TreeView1.Nodes("Engine").Nodes, 0, Enum_NodeType.NoDragMove, "EngineRunCount", "累计开机次数")
            ' Start count is a single FullRow_Str, and keys 153 to 154 appear nowhere. "累计开机次数" 12
            ' + 6 spaces + "100 " 4 = 22.
            Call AddNode(TreeView1.Nodes("Engine").Nodes("EngineRunCount").Nodes, 0, Enum_NodeType.FullRow_Str, "152", "累计开机次数      100 ")


            '发动机运行总时间
            Call AddNode(TreeView1.Nodes("Engine").Nodes, 0, Enum_NodeType.NoDragMove, "EngineRunTime", "累计运行时间")
            ' Run time has a full row and an icon row (number 11) but no value-only row, and key
            ' 157 is used nowhere. "累计运行" 8 + 4 spaces + "100:40:03 " 10 = 22, so a four-digit
            ' first field needs one fewer pad space.
            Call AddNode(TreeView1.Nodes("Engine").Nodes("EngineRunTime").Nodes, 0, Enum_NodeType.FullRow_Str, "155", "累计运行    100:40:03 ")
            ' 7 spaces + "100:40:03 " 10 = 17 columns, with run-time number 11. The full row above
            ' puts the same 10-column reading after "累计运行" and 4 spaces.
            Call AddNode(TreeView1.Nodes("Engine").Nodes("EngineRunTime").Nodes, 11, Enum_NodeType.FullRow_Icon, "156", "       100:40:03 ")

            '机油温度,ECU
            Call AddNode(TreeView1.Nodes("Engine").Nodes, 0, Enum_NodeType.NoDragMove, "JOilTempECU", "机油温度(ECU)")
            ' The ECU readings offer only a FullRow_Str and a HalfRow_Value: no icon, so the
            ' second argument is 0 throughout. The two keys between each pair (159–160, 163–164, …
            ' 195–196) appear nowhere in this tree. The full-row text matches key 132 exactly, so
            ' in the tree only the "(ECU)" group caption tells the two apart.
            Call AddNode(TreeView1.Nodes("Engine").Nodes("JOilTempECU").Nodes, 0, Enum_NodeType.FullRow_Str, "158", "机油温度         40℃ ")
            ' Same 6-column text as key 135 of the non-ECU oil temperature group.
            Call AddNode(TreeView1.Nodes("Engine").Nodes("JOilTempECU").Nodes, 0, Enum_NodeType.HalfRow_Value, "161", " 40℃ ")

            '燃油温度,ECU
            Call AddNode(TreeView1.Nodes("Engine").Nodes, 0, Enum_NodeType.NoDragMove, "ROilTempECU", "燃油温度(ECU)")
            ' Same layout as 158: "燃油温度" 8 + 9 spaces + "40℃ " 5 = 22.
            Call AddNode(TreeView1.Nodes("Engine").Nodes("ROilTempECU").Nodes, 0, Enum_NodeType.FullRow_Str, "162", "燃油温度         40℃ ")
            ' 6 columns, the same text as keys 161 and 135.
            Call AddNode(TreeView1.Nodes("Engine").Nodes("ROilTempECU").Nodes, 0, Enum_NodeType.HalfRow_Value, "165", " 40℃ ")


            '燃油压力,ECU
            Call AddNode(TreeView1.Nodes("Engine").Nodes, 0, Enum_NodeType.NoDragMove, "ROilPressureECU", "燃油压力(ECU)")
            ' "燃油压力" 8 + 7 spaces + "500kPa " 7 = 22, the same figures as the oil pressure group.
            Call AddNode(TreeView1.Nodes("Engine").Nodes("ROilPressureECU").Nodes, 0, Enum_NodeType.FullRow_Str, "166", "燃油压力       500kPa ")
            ' Same 8-column text as key 127 in the oil pressure group.
            Call AddNode(TreeView1.Nodes("Engine").Nodes("ROilPressureECU").Nodes, 0, Enum_NodeType.HalfRow_Value, "169", " 500kPa ")

            '进气口温度
            Call AddNode(TreeView1.Nodes("Engine").Nodes, 0, Enum_NodeType.NoDragMove, "InletTempECU", "进气口温度(ECU)")
            ' "进气口温度" 10 + 7 spaces + "40℃ " 5 = 22.
            Call AddNode(TreeView1.Nodes("Engine").Nodes("InletTempECU").Nodes, 0, Enum_NodeType.FullRow_Str, "170", "进气口温度       40℃ ")
            ' 6-column temperature value, like key 165.
            Call AddNode(TreeView1.Nodes("Engine").Nodes("InletTempECU").Nodes, 0, Enum_NodeType.HalfRow_Value, "173", " 40℃ ")

            '排气口温度
            Call AddNode(TreeView1.Nodes("Engine").Nodes, 0, Enum_NodeType.NoDragMove, "ExhaustTempECU", "排气口温度(ECU)")
            ' "排气口温度" 10 + 7 spaces + "40℃ " 5 = 22, the same split as inlet key 170.
            Call AddNode(TreeView1.Nodes("Engine").Nodes("ExhaustTempECU").Nodes, 0, Enum_NodeType.FullRow_Str, "174", "排气口温度       40℃ ")
            ' 6-column value, the same text as key 173.
            Call AddNode(TreeView1.Nodes("Engine").Nodes("ExhaustTempECU").Nodes, 0, Enum_NodeType.HalfRow_Value, "177", " 40℃ ")

            '涡轮压力
            Call AddNode(TreeView1.Nodes("Engine").Nodes, 0, Enum_NodeType.NoDragMove, "TurboPressureECU", "涡轮压力(ECU)")
            ' "涡轮压力" 8 + 7 spaces + "500kPa " 7 = 22.
            Call AddNode(TreeView1.Nodes("Engine").Nodes("TurboPressureECU").Nodes, 0, Enum_NodeType.FullRow_Str, "178", "涡轮压力       500kPa ")
            ' 8-column pressure value, the same text as key 169.
            Call AddNode(TreeView1.Nodes("Engine").Nodes("TurboPressureECU").Nodes, 0, Enum_NodeType.HalfRow_Value, "181", " 500kPa ")

            '冷却液压力
            Call AddNode(TreeView1.Nodes("Engine").Nodes, 0, Enum_NodeType.NoDragMove, "CoolantPressureECU", "冷却液压力(ECU)")
            ' One pad space fewer than the four-character pressure labels: "冷却液压力" 10 + 5 spaces +
            ' "500kPa " 7 = 22.
            Call AddNode(TreeView1.Nodes("Engine").Nodes("CoolantPressureECU").Nodes, 0, Enum_NodeType.FullRow_Str, "182", "冷却液压力     500kPa ")
            ' 8 columns. The longer five-character label of key 182 changes only that row's
            ' padding, not the value row.
            Call AddNode(TreeView1.Nodes("Engine").Nodes("CoolantPressureECU").Nodes, 0, Enum_NodeType.HalfRow_Value, "185", " 500kPa ")


            '冷却液位
            Call AddNode(TreeView1.Nodes("Engine").Nodes, 0, Enum_NodeType.NoDragMove, "CoolantLevelECU", "冷却液位(ECU)")
            ' Text is identical to key 140, so only the "(ECU)" group caption separates the two
            ' coolant level items.
            Call AddNode(TreeView1.Nodes("Engine").Nodes("CoolantLevelECU").Nodes, 0, Enum_NodeType.FullRow_Str, "186", "冷却液位          80% ")
            ' Same text as key 143. As with the full rows, only the group caption separates the
            ' ECU coolant level from the other one.
            Call AddNode(TreeView1.Nodes("Engine").Nodes("CoolantLevelECU").Nodes, 0, Enum_NodeType.HalfRow_Value, "189", " 80% ")

            '燃油消耗
            Call AddNode(TreeView1.Nodes("Engine").Nodes, 0, Enum_NodeType.NoDragMove, "FuelConsumptionECU", "燃油消耗(ECU)")
            ' "燃油消耗" 8 + 8 spaces + "10L/h " 6 = 22.
            Call AddNode(TreeView1.Nodes("Engine").Nodes("FuelConsumptionECU").Nodes, 0, Enum_NodeType.FullRow_Str, "190", "燃油消耗        10L/h ")
            ' " 10L/h " is 1 + 5 + 1 = 7 columns.
            Call AddNode(TreeView1.Nodes("Engine").Nodes("FuelConsumptionECU").Nodes, 0, Enum_NodeType.HalfRow_Value, "193", " 10L/h ")

            '累计油耗
            Call AddNode(TreeView1.Nodes("Engine").Nodes, 0, Enum_NodeType.NoDragMove, "TotalFuelConsumptionECU", "累计燃油消耗(ECU)")
            ' "累计燃油消耗" 12 + 4 spaces + "1000L " 6 = 22. Keys 198 to 205 appear nowhere in this
            ' tree, and the maintenance date picks up at 206.
            Call AddNode(TreeView1.Nodes("Engine").Nodes("TotalFuelConsumptionECU").Nodes, 0, Enum_NodeType.FullRow_Str, "194", "累计燃油消耗    1000L ")
            ' " 1000L " is 1 + 5 + 1 = 7 columns.
            Call AddNode(TreeView1.Nodes("Engine").Nodes("TotalFuelConsumptionECU").Nodes, 0, Enum_NodeType.HalfRow_Value, "197", " 1000L ")


            '维护
            Call AddNode(TreeView1.Nodes, 0, Enum_NodeType.NoDragMove, "Maintenance", "维护")

            '维护时间
            Call AddNode(TreeView1.Nodes("Maintenance").Nodes, 0, Enum_NodeType.NoDragMove, "MaintenanceTime", "维护时间")
            ' Maintenance time uses keys 117 to 119, below the engine keys that come before it in
            ' the tree. Key values do not follow tree order, so a new key cannot be inferred from
            ' position. "维护时间" 8 + 7 spaces + "200:00 " 7 = 22. The icon item uses 5.
            Call AddNode(TreeView1.Nodes("Maintenance").Nodes("MaintenanceTime").Nodes, 0, Enum_NodeType.FullRow_Str, "117", "维护时间       200:00 ")
            ' 9 spaces + "200:00 " 7 = 16 columns, with maintenance-time number 5.
            Call AddNode(TreeView1.Nodes("Maintenance").Nodes("MaintenanceTime").Nodes, 5, Enum_NodeType.FullRow_Icon, "118", "         200:00 ")
            ' 16-column value-only twin of key 118.
            Call AddNode(TreeView1.Nodes("Maintenance").Nodes("MaintenanceTime").Nodes, 0, Enum_NodeType.FullRow_Value, "119", "         200:00 ")

            '维护日期 
            Call AddNode(TreeView1.Nodes("Maintenance").Nodes, 0, Enum_NodeType.NoDragMove, "MaintenanceDate", "维护日期")
            ' "维护日期" 8 + 3 spaces + "2017-03-16 " 11 = 22. The date items use keys 206 to 208 and
            ' icon number 12.
            Call AddNode(TreeView1.Nodes("Maintenance").Nodes("MaintenanceDate").Nodes, 0, Enum_NodeType.FullRow_Str, "206", "维护日期   2017-03-16 ")
            ' 7 spaces + "2017-03-16 " 11 = 18 columns, with maintenance-date number 12.
            Call AddNode(TreeView1.Nodes("Maintenance").Nodes("MaintenanceDate").Nodes, 12, Enum_NodeType.FullRow_Icon, "207", "       2017-03-16 ")
            ' Value-only twin of key 207, 18 columns.
            Call AddNode(TreeView1.Nodes("Maintenance").Nodes("MaintenanceDate").Nodes, 0, Enum_NodeType.FullRow_Value, "208", "       2017-03-16 ")


        ElseIf Common.Language = 2 Then

            '状态 
            Call AddNode(TreeView1.Nodes, 0, Enum_NodeType.StatusRow, "1", "狀態行")
            ' The traditional Chinese branch repeats the simplified one item for item. Each
            ' traditional character takes the same two columns as the one it replaces, so every
            ' padded width stays the same.
            Call AddNode(TreeView1.Nodes, 0, Enum_NodeType.FullPage_Alarm, "255", "報警頁")
            '用户信息页,缺失用到了发动机压力值
            Call AddNode(TreeView1.Nodes, 0, Enum_NodeType.FullPage_UserPage, "254", "用戶信息頁")
            '日期时间
            Call AddNode(TreeView1.Nodes, 0, Enum_NodeType.NoDragMove, "DateTime", "日期時間")
            ' The date sample is the same string in all three branches. Its ASCII parts are 10 + 1
            ' + 1 + 1 + 8 + 1 = 22 columns, so no language changes it. The DateTime group holds
            ' this single FullRow_Value item and nothing else.
            Call AddNode(TreeView1.Nodes("DateTime").Nodes, 0, Enum_NodeType.FullRow_Value, "116", "2016-09-27 2 14:46:53 ")
            '发电
            Call AddNode(TreeView1.Nodes, 0, Enum_NodeType.NoDragMove, "Gen", "發電")

            'L-N
            Call AddNode(TreeView1.Nodes("Gen").Nodes, 0, Enum_NodeType.NoDragMove, "Gen3PPVolt", "發電三相相電壓")
            ' Same 22 columns as key 2: "發電" 4 + "(L-N)" 5 + "220 220 220V " 13.
            Call AddNode(TreeView1.Nodes("Gen").Nodes("Gen3PPVolt").Nodes, 0, Enum_NodeType.FullRow_Str, "2", "發電(L-N)220 220 220V ")
            ' Key 3 passes the generator number 1 here too. The second argument, as well as the
            ' key and node type, has to agree between branches.
            Call AddNode(TreeView1.Nodes("Gen").Nodes("Gen3PPVolt").Nodes, 1, Enum_NodeType.FullRow_Icon, "3", "(L-N)220 220 220V ")
            ' Five spaces keep the value row at 18 columns, as in the simplified branch.
            Call AddNode(TreeView1.Nodes("Gen").Nodes("Gen3PPVolt").Nodes, 0, Enum_NodeType.FullRow_Value, "4", "     220 220 220V ")

            '2P3W
            Call AddNode(TreeView1.Nodes("Gen").Nodes, 0, Enum_NodeType.NoDragMove, "Gen2P3LVolt", "發電二相三綫電壓")
            ' "發電" 4 + 5 spaces + "110 110 220V " 13 = 22.
            Call AddNode(TreeView1.Nodes("Gen").Nodes("Gen2P3LVolt").Nodes, 0, Enum_NodeType.FullRow_Str, "5", "發電     110 110 220V ")
            ' 18-column icon row, identical to key 6 in the other branches.
            Call AddNode(TreeView1.Nodes("Gen").Nodes("Gen2P3LVolt").Nodes, 1, Enum_NodeType.FullRow_Icon, "6", "     110 110 220V ")
            ' Same text as key 7 everywhere.
            Call AddNode(TreeView1.Nodes("Gen").Nodes("Gen2P3LVolt").Nodes, 0, Enum_NodeType.FullRow_Value, "7", "     110 110 220V ")

            '3P L-L
            Call AddNode(TreeView1.Nodes("Gen").Nodes, 0, Enum_NodeType.NoDragMove, "Gen3PLVolt", "發電三相綫電壓")
            ' "發電" 4 + "(L-L)" 5 + "380 380 380V " 13 = 22.
            Call AddNode(TreeView1.Nodes("Gen").Nodes("Gen3PLVolt").Nodes, 0, Enum_NodeType.FullRow_Str, "8", "發電(L-L)380 380 380V ")
            ' Same 18-column text as key 9 in the other branches.
            Call AddNode(TreeView1.Nodes("Gen").Nodes("Gen3PLVolt").Nodes, 1, Enum_NodeType.FullRow_Icon, "9", "(L-L)380 380 380V ")
            ' Same text as key 10 in the other branches.
            Call AddNode(TreeView1.Nodes("Gen").Nodes("Gen3PLVolt").Nodes, 0, Enum_NodeType.FullRow_Value, "10", "     380 380 380V ")

            'A相电压
            Call AddNode(TreeView1.Nodes("Gen").Nodes, 0, Enum_NodeType.NoDragMove, "GenAPVolt", "發電A相電壓")
            ' "發電" 4 + "(L1-N)" 6 + 7 spaces + "220V " 5 = 22.
            Call AddNode(TreeView1.Nodes("Gen").Nodes("GenAPVolt").Nodes, 0, Enum_NodeType.FullRow_Str, "11", "發電(L1-N)       220V ")
            ' "發電" 4 + 2 spaces + "220V " 5 = 11.
            Call AddNode(TreeView1.Nodes("Gen").Nodes("GenAPVolt").Nodes, 0, Enum_NodeType.HalfRow_Str, "12", "發電  220V ")
            ' 7 columns, like key 13 elsewhere, and again one narrower than the 8-column mains
            ' A-phase icon in this branch.
            Call AddNode(TreeView1.Nodes("Gen").Nodes("GenAPVolt").Nodes, 1, Enum_NodeType.HalfRow_Icon, "13", "  220V ")
            ' Value-only twin of key 13, 7 columns.
            Call AddNode(TreeView1.Nodes("Gen").Nodes("GenAPVolt").Nodes, 0, Enum_NodeType.HalfRow_Value, "14", "  220V ")

            '平均相电压
            Call AddNode(TreeView1.Nodes("Gen").Nodes, 0, Enum_NodeType.NoDragMove, "GenAveragePVolt", "發電平均相電壓")
            ' "發電" 4 + "(LN AVG)" 8 + 5 spaces + "220V " 5 = 22.
            Call AddNode(TreeView1.Nodes("Gen").Nodes("GenAveragePVolt").Nodes, 0, Enum_NodeType.FullRow_Str, "15", "發電(LN AVG)     220V ")
            ' 11-column half row, identical to key 12 in this branch.
            Call AddNode(TreeView1.Nodes("Gen").Nodes("GenAveragePVolt").Nodes, 0, Enum_NodeType.HalfRow_Str, "16", "發電  220V ")
            ' 8 columns, as in the simplified branch.
            Call AddNode(TreeView1.Nodes("Gen").Nodes("GenAveragePVolt").Nodes, 1, Enum_NodeType.HalfRow_Icon, "17", "   220V ")
            ' Value-only twin of key 17.
            Call AddNode(TreeView1.Nodes("Gen").Nodes("GenAveragePVolt").Nodes, 0, Enum_NodeType.HalfRow_Value, "18", "   220V ")

            '平均线电压
            Call AddNode(TreeView1.Nodes("Gen").Nodes, 0, Enum_NodeType.NoDragMove, "GenAverageLVolt", "發電平均綫電壓")
            ' "發電" 4 + "(LL AVG)" 8 + 5 + "380V " 5 = 22.
            Call AddNode(TreeView1.Nodes("Gen").Nodes("GenAverageLVolt").Nodes, 0, Enum_NodeType.FullRow_Str, "19", "發電(LL AVG)     380V ")
            ' 11-column half row.
            Call AddNode(TreeView1.Nodes("Gen").Nodes("GenAverageLVolt").Nodes, 0, Enum_NodeType.HalfRow_Str, "20", "發電  380V ")
            ' 3 spaces + "380V " 5 = 8.
            Call AddNode(TreeView1.Nodes("Gen").Nodes("GenAverageLVolt").Nodes, 1, Enum_NodeType.HalfRow_Icon, "21", "   380V ")
            ' Value-only twin of key 21.
            Call AddNode(TreeView1.Nodes("Gen").Nodes("GenAverageLVolt").Nodes, 0, Enum_NodeType.HalfRow_Value, "22", "   380V ")

            '频率
            Call AddNode(TreeView1.Nodes("Gen").Nodes, 0, Enum_NodeType.NoDragMove, "GenFrequency", "發電頻率")
            ' "發電頻率" 8 + ":" 1 + 2 spaces + "50.0Hz" 6 + 5 trailing spaces = 22, matching key 23
            ' in the other branches.
            Call AddNode(TreeView1.Nodes("Gen").Nodes("GenFrequency").Nodes, 0, Enum_NodeType.FullRow_Str, "23", "發電頻率:  50.0Hz     ")
            ' " 50.0Hz " 8 columns. As elsewhere, no HalfRow_Str item sits between keys 23 and 25.
            Call AddNode(TreeView1.Nodes("Gen").Nodes("GenFrequency").Nodes, 1, Enum_NodeType.HalfRow_Icon, "25", " 50.0Hz ")
            ' Same 8-column text, second argument 0.
            Call AddNode(TreeView1.Nodes("Gen").Nodes("GenFrequency").Nodes, 0, Enum_NodeType.HalfRow_Value, "26", " 50.0Hz ")
            '相序
            Call AddNode(TreeView1.Nodes("Gen").Nodes, 0, Enum_NodeType.NoDragMove, "GenPhase", "發電相序")
            ' "相序" is written the same in both Chinese scripts, so this row is the same string as
            ' the simplified key 27.
            Call AddNode(TreeView1.Nodes("Gen").Nodes("GenPhase").Nodes, 0, Enum_NodeType.FullRow_Str, "27", "相序     0°120°240°")
            ' 16 columns, identical in all three branches.
            Call AddNode(TreeView1.Nodes("Gen").Nodes("GenPhase").Nodes, 1, Enum_NodeType.FullRow_Icon, "28", "   0°120°240°")
            ' Value-only copy of key 28.
            Call AddNode(TreeView1.Nodes("Gen").Nodes("GenPhase").Nodes, 0, Enum_NodeType.FullRow_Value, "29", "   0°120°240°")

            '市电
            Call AddNode(TreeView1.Nodes, 0, Enum_NodeType.NoDragMove, "Mains", "市電")

            'L-N
            Call AddNode(TreeView1.Nodes("Mains").Nodes, 0, Enum_NodeType.NoDragMove, "Mains3PPVolt", "市電三相相電壓")
            ' "市電" 4 + "(L-N)" 5 + "220 220 220V " 13 = 22.
            Call AddNode(TreeView1.Nodes("Mains").Nodes("Mains3PPVolt").Nodes, 0, Enum_NodeType.FullRow_Str, "33", "市電(L-N)220 220 220V ")
            ' Same 18-column text as generator key 3, with mains number 2.
            Call AddNode(TreeView1.Nodes("Mains").Nodes("Mains3PPVolt").Nodes, 2, Enum_NodeType.FullRow_Icon, "34", "(L-N)220 220 220V ")
            ' Same text as key 35 in every branch.
            Call AddNode(TreeView1.Nodes("Mains").Nodes("Mains3PPVolt").Nodes, 0, Enum_NodeType.FullRow_Value, "35", "     220 220 220V ")

            '2P3W
            Call AddNode(TreeView1.Nodes("Mains").Nodes, 0, Enum_NodeType.NoDragMove, "Mains2P3LVolt", "市電二相三綫電壓")
            ' "市電" 4 + 5 spaces + 13 = 22.
            Call AddNode(TreeView1.Nodes("Mains").Nodes("Mains2P3LVolt").Nodes, 0, Enum_NodeType.FullRow_Str, "36", "市電     110 110 220V ")
            ' 18 columns, mains number 2.
            Call AddNode(TreeView1.Nodes("Mains").Nodes("Mains2P3LVolt").Nodes, 2, Enum_NodeType.FullRow_Icon, "37", "     110 110 220V ")
            ' Value-only copy of key 37.
            Call AddNode(TreeView1.Nodes("Mains").Nodes("Mains2P3LVolt").Nodes, 0, Enum_NodeType.FullRow_Value, "38", "     110 110 220V ")

            '3P L-L
            Call AddNode(TreeView1.Nodes("Mains").Nodes, 0, Enum_NodeType.NoDragMove, "Mains3PLVolt", "市電三相綫電壓")
            ' "市電" 4 + "(L-L)" 5 + 13 = 22.
            Call AddNode(TreeView1.Nodes("Mains").Nodes("Mains3PLVolt").Nodes, 0, Enum_NodeType.FullRow_Str, "39", "市電(L-L)380 380 380V ")
            ' 18-column icon row with mains number 2.
            Call AddNode(TreeView1.Nodes("Mains").Nodes("Mains3PLVolt").Nodes, 2, Enum_NodeType.FullRow_Icon, "40", "(L-L)380 380 380V ")
            ' Value-only twin of key 40.
            Call AddNode(TreeView1.Nodes("Mains").Nodes("Mains3PLVolt").Nodes, 0, Enum_NodeType.FullRow_Value, "41", "     380 380 380V ")

            'A相电压
            Call AddNode(TreeView1.Nodes("Mains").Nodes, 0, Enum_NodeType.NoDragMove, "MainsAPVolt", "市電A相電壓")
            ' "市電" 4 + "(L1-N)" 6 + 7 spaces + "220V " 5 = 22.
            Call AddNode(TreeView1.Nodes("Mains").Nodes("MainsAPVolt").Nodes, 0, Enum_NodeType.FullRow_Str, "42", "市電(L1-N)       220V ")
            ' 11-column half row.
            Call AddNode(TreeView1.Nodes("Mains").Nodes("MainsAPVolt").Nodes, 0, Enum_NodeType.HalfRow_Str, "43", "市電  220V ")
            ' 8 columns, one wider than the generator's key 13.
            Call AddNode(TreeView1.Nodes("Mains").Nodes("MainsAPVolt").Nodes, 2, Enum_NodeType.HalfRow_Icon, "44", "   220V ")
            ' Value-only twin of key 44.
            Call AddNode(TreeView1.Nodes("Mains").Nodes("MainsAPVolt").Nodes, 0, Enum_NodeType.HalfRow_Value, "45", "   220V ")

            '平均相电压
            Call AddNode(TreeView1.Nodes("Mains").Nodes, 0, Enum_NodeType.NoDragMove, "MainsAveragePVolt", "市電平均相電壓")
            ' "市電" 4 + "(LN AVG)" 8 + 5 + 5 = 22.
            Call AddNode(TreeView1.Nodes("Mains").Nodes("MainsAveragePVolt").Nodes, 0, Enum_NodeType.FullRow_Str, "46", "市電(LN AVG)     220V ")
            ' 11 columns, same text as key 43.
            Call AddNode(TreeView1.Nodes("Mains").Nodes("MainsAveragePVolt").Nodes, 0, Enum_NodeType.HalfRow_Str, "47", "市電  220V ")
            ' 8-column icon, mains number 2.
            Call AddNode(TreeView1.Nodes("Mains").Nodes("MainsAveragePVolt").Nodes, 2, Enum_NodeType.HalfRow_Icon, "48", "   220V ")
            ' Value-only twin of key 48.
            Call AddNode(TreeView1.Nodes("Mains").Nodes("MainsAveragePVolt").Nodes, 0, Enum_NodeType.HalfRow_Value, "49", "   220V ")

            '平均线电压
            Call AddNode(TreeView1.Nodes("Mains").Nodes, 0, Enum_NodeType.NoDragMove, "MainsAverageLVolt", "市電平均綫電壓")
            ' "市電" 4 + "(LL AVG)" 8 + 5 + "380V " 5 = 22.
            Call AddNode(TreeView1.Nodes("Mains").Nodes("MainsAverageLVolt").Nodes, 0, Enum_NodeType.FullRow_Str, "50", "市電(LL AVG)     380V ")
            ' 11 columns.
            Call AddNode(TreeView1.Nodes("Mains").Nodes("MainsAverageLVolt").Nodes, 0, Enum_NodeType.HalfRow_Str, "51", "市電  380V ")
            ' 8 columns.
            Call AddNode(TreeView1.Nodes("Mains").Nodes("MainsAverageLVolt").Nodes, 2, Enum_NodeType.HalfRow_Icon, "52", "   380V ")
            ' Value-only twin of key 52.
            Call AddNode(TreeView1.Nodes("Mains").Nodes("MainsAverageLVolt").Nodes, 0, Enum_NodeType.HalfRow_Value, "53", "   380V ")

            '频率
            Call AddNode(TreeView1.Nodes("Mains").Nodes, 0, Enum_NodeType.NoDragMove, "MainsFrequency", "市電頻率")
            ' "市電頻率" 8 + ":" 1 + 2 + "50.0Hz" 6 + 5 = 22.
            Call AddNode(TreeView1.Nodes("Mains").Nodes("MainsFrequency").Nodes, 0, Enum_NodeType.FullRow_Str, "54", "市電頻率:  50.0Hz     ")
            ' 8 columns; key 55 is absent here as in the other branches.
            Call AddNode(TreeView1.Nodes("Mains").Nodes("MainsFrequency").Nodes, 2, Enum_NodeType.HalfRow_Icon, "56", " 50.0Hz ")
            ' Value-only twin of key 56.
            Call AddNode(TreeView1.Nodes("Mains").Nodes("MainsFrequency").Nodes, 0, Enum_NodeType.HalfRow_Value, "57", " 50.0Hz ")
            '相序
            Call AddNode(TreeView1.Nodes("Mains").Nodes, 0, Enum_NodeType.NoDragMove, "MainsPhase", "市電相序")
            ' Same string as key 27, since "相序" is unchanged between scripts.
            Call AddNode(TreeView1.Nodes("Mains").Nodes("MainsPhase").Nodes, 0, Enum_NodeType.FullRow_Str, "58", "相序     0°120°240°")
            ' 16 columns, mains number 2.
            Call AddNode(TreeView1.Nodes("Mains").Nodes("MainsPhase").Nodes, 2, Enum_NodeType.FullRow_Icon, "59", "   0°120°240°")
            ' Value-only copy of key 59.
            Call AddNode(TreeView1.Nodes("Mains").Nodes("MainsPhase").Nodes, 0, Enum_NodeType.FullRow_Value, "60", "   0°120°240°")

            '负载
            Call AddNode(TreeView1.Nodes, 0, Enum_NodeType.NoDragMove, "Load", "負載")

            '3Pcurrent
            Call AddNode(TreeView1.Nodes("Load").Nodes, 0, Enum_NodeType.NoDragMove, "Load3PCurrent", "負載三相電流")
            ' "電流" 4 + 2 spaces + "0.0  0.0  0.0 A " 16 = 22.
            Call AddNode(TreeView1.Nodes("Load").Nodes("Load3PCurrent").Nodes, 0, Enum_NodeType.FullRow_Str, "64", "電流  0.0  0.0  0.0 A ")
            ' 17 columns, the same text as key 65 in every branch.
            Call AddNode(TreeView1.Nodes("Load").Nodes("Load3PCurrent").Nodes, 3, Enum_NodeType.FullRow_Icon, "65", " 0.0  0.0  0.0 A ")
            ' Value-only twin of key 65.
            Call AddNode(TreeView1.Nodes("Load").Nodes("Load3PCurrent").Nodes, 0, Enum_NodeType.FullRow_Value, "66", " 0.0  0.0  0.0 A ")

            '2P3Wcurrent
            Call AddNode(TreeView1.Nodes("Load").Nodes, 0, Enum_NodeType.NoDragMove, "Load2PCurrent", "負載二相三綫電流")
            ' Same 22-column text as key 64 in this branch. Only the group caption separates the
            ' two current groups.
            Call AddNode(TreeView1.Nodes("Load").Nodes("Load2PCurrent").Nodes, 0, Enum_NodeType.FullRow_Str, "67", "電流  0.0  0.0  0.0 A ")
            ' 17 columns.
            Call AddNode(TreeView1.Nodes("Load").Nodes("Load2PCurrent").Nodes, 3, Enum_NodeType.FullRow_Icon, "68", " 0.0  0.0  0.0 A ")
            ' Same text as key 66.
            Call AddNode(TreeView1.Nodes("Load").Nodes("Load2PCurrent").Nodes, 0, Enum_NodeType.FullRow_Value, "69", " 0.0  0.0  0.0 A ")

            '最大电流
            Call AddNode(TreeView1.Nodes("Load").Nodes, 0, Enum_NodeType.NoDragMove, "LoadMaxCurrent", "負載最大電流")
            ' "電流" 4 + "(MAX)" 5 + 7 spaces + "0.0 A " 6 = 22.
            Call AddNode(TreeView1.Nodes("Load").Nodes("LoadMaxCurrent").Nodes, 0, Enum_NodeType.FullRow_Str, "70", "電流(MAX)       0.0 A ")
            ' "電流" 4 + 1 + "0.0 A " 6 = 11.
            Call AddNode(TreeView1.Nodes("Load").Nodes("LoadMaxCurrent").Nodes, 0, Enum_NodeType.HalfRow_Str, "71", "電流 0.0 A ")
            ' 8 columns.
            Call AddNode(TreeView1.Nodes("Load").Nodes("LoadMaxCurrent").Nodes, 3, Enum_NodeType.HalfRow_Icon, "72", "  0.0 A ")
            ' Value-only twin of key 72.
            Call AddNode(TreeView1.Nodes("Load").Nodes("LoadMaxCurrent").Nodes, 0, Enum_NodeType.HalfRow_Value, "73", "  0.0 A ")

            '相电流
            Call AddNode(TreeView1.Nodes("Load").Nodes, 0, Enum_NodeType.NoDragMove, "LoadAPCurrent", "負載A相電流")
            ' "電流" 4 + "(L1)" 4 + 8 spaces + "0.0 A " 6 = 22.
            Call AddNode(TreeView1.Nodes("Load").Nodes("LoadAPCurrent").Nodes, 0, Enum_NodeType.FullRow_Str, "74", "電流(L1)        0.0 A ")
            ' 11 columns, the same text as key 71 in this branch.
            Call AddNode(TreeView1.Nodes("Load").Nodes("LoadAPCurrent").Nodes, 0, Enum_NodeType.HalfRow_Str, "75", "電流 0.0 A ")
            ' 7 columns, one narrower than key 72.
            Call AddNode(TreeView1.Nodes("Load").Nodes("LoadAPCurrent").Nodes, 3, Enum_NodeType.HalfRow_Icon, "76", " 0.0 A ")
            ' Value-only twin of key 76.
            Call AddNode(TreeView1.Nodes("Load").Nodes("LoadAPCurrent").Nodes, 0, Enum_NodeType.HalfRow_Value, "77", " 0.0 A ")

            '3Pkw
            Call AddNode(TreeView1.Nodes("Load").Nodes, 0, Enum_NodeType.NoDragMove, "Load3PkW", "負載三相有功功率")
            ' "有功" is the same in both scripts, so this row is the same string as the simplified
            ' key 78.
            Call AddNode(TreeView1.Nodes("Load").Nodes("Load3PkW").Nodes, 0, Enum_NodeType.FullRow_Str, "78", "有功    0    0    0kW ")
            ' 17 columns.
            Call AddNode(TreeView1.Nodes("Load").Nodes("Load3PkW").Nodes, 3, Enum_NodeType.FullRow_Icon, "79", "   0    0    0kW ")
            ' Value-only twin of key 79.
            Call AddNode(TreeView1.Nodes("Load").Nodes("Load3PkW").Nodes, 0, Enum_NodeType.FullRow_Value, "80", "   0    0    0kW ")

            '总有功功率
            Call AddNode(TreeView1.Nodes("Load").Nodes, 0, Enum_NodeType.NoDragMove, "LoadTotalkW", "負載總有功功率")
            ' "功率" is the same in both scripts, so keys 90 to 93 match the simplified branch
            ' character for character.
            Call AddNode(TreeView1.Nodes("Load").Nodes("LoadTotalkW").Nodes, 0, Enum_NodeType.FullRow_Str, "90", "功率 0.0kW         0% ")
            ' 11 columns with a trailing space, unlike the English key 91.
            Call AddNode(TreeView1.Nodes("Load").Nodes("LoadTotalkW").Nodes, 0, Enum_NodeType.HalfRow_Str, "91", "功率 0.0kW ")
            ' 8-column icon with kW only.
            Call AddNode(TreeView1.Nodes("Load").Nodes("LoadTotalkW").Nodes, 3, Enum_NodeType.HalfRow_Icon, "92", "  0.0kW ")
            ' Both readings packed into 10 columns, the same string in all three branches.
            Call AddNode(TreeView1.Nodes("Load").Nodes("LoadTotalkW").Nodes, 0, Enum_NodeType.HalfRow_Value, "93", "0.0kW  0% ")

            '总无功功率
            Call AddNode(TreeView1.Nodes("Load").Nodes, 0, Enum_NodeType.NoDragMove, "LoadTotalkvar", "負載總無功功率")
            ' "功率" 4 + 11 spaces + "0.0kvar" 7 = 22, no trailing space.
            Call AddNode(TreeView1.Nodes("Load").Nodes("LoadTotalkvar").Nodes, 0, Enum_NodeType.FullRow_Str, "94", "功率           0.0kvar")
            ' ASCII only, so the same in all three branches.
            Call AddNode(TreeView1.Nodes("Load").Nodes("LoadTotalkvar").Nodes, 0, Enum_NodeType.HalfRow_Str, "95", "Q   0.0kvar")
            ' 8 columns, no trailing space.
            Call AddNode(TreeView1.Nodes("Load").Nodes("LoadTotalkvar").Nodes, 3, Enum_NodeType.HalfRow_Icon, "96", " 0.0kvar")
            ' Value-only twin of key 96.
            Call AddNode(TreeView1.Nodes("Load").Nodes("LoadTotalkvar").Nodes, 0, Enum_NodeType.HalfRow_Value, "97", " 0.0kvar")

            '总视在功率
            Call AddNode(TreeView1.Nodes("Load").Nodes, 0, Enum_NodeType.NoDragMove, "LoadTotalkVA", "負載總視在功率")
            ' "功率" 4 + 11 spaces + "0.0kVA " 7 = 22.
            Call AddNode(TreeView1.Nodes("Load").Nodes("LoadTotalkVA").Nodes, 0, Enum_NodeType.FullRow_Str, "98", "功率           0.0kVA ")
            ' ASCII only, the same in all branches.
            Call AddNode(TreeView1.Nodes("Load").Nodes("LoadTotalkVA").Nodes, 0, Enum_NodeType.HalfRow_Str, "99", "PS  0.0kVA ")
            ' 8 columns.
            Call AddNode(TreeView1.Nodes("Load").Nodes("LoadTotalkVA").Nodes, 3, Enum_NodeType.HalfRow_Icon, "100", " 0.0kVA ")
            ' Value-only twin of key 100.
            Call AddNode(TreeView1.Nodes("Load").Nodes("LoadTotalkVA").Nodes, 0, Enum_NodeType.HalfRow_Value, "101", " 0.0kVA ")

            '平均功率因数
            Call AddNode(TreeView1.Nodes("Load").Nodes, 0, Enum_NodeType.NoDragMove, "LoadAveragePF", "負載平均功率因數")
            ' All-ASCII power factor rows are shared verbatim by the three branches. Changing one
            ' means changing all three, though no translation is involved.
            Call AddNode(TreeView1.Nodes("Load").Nodes("LoadAveragePF").Nodes, 0, Enum_NodeType.FullRow_Str, "102", "PF            0.00    ")
            ' 11 columns.
            Call AddNode(TreeView1.Nodes("Load").Nodes("LoadAveragePF").Nodes, 0, Enum_NodeType.HalfRow_Str, "103", "PF  0.00   ")
            ' The four leading spaces keep "0.00" under key 103's value.
            Call AddNode(TreeView1.Nodes("Load").Nodes("LoadAveragePF").Nodes, 0, Enum_NodeType.HalfRow_Value, "105", "    0.00   ")

            '负载百分比    
            '1*HalfRow_Str + 2*Values,但是没法对齐,考虑问题 
            Call AddNode(TreeView1.Nodes("Load").Nodes, 0, Enum_NodeType.NoDragMove, "LoadPCT", "負載百分比")
            ' "功率" 4 + 13 spaces + "100% " 5 = 22.
            Call AddNode(TreeView1.Nodes("Load").Nodes("LoadPCT").Nodes, 0, Enum_NodeType.FullRow_Str, "106", "功率             100% ")
            ' "功率" 4 + 2 + "100% " 5 = 11.
            Call AddNode(TreeView1.Nodes("Load").Nodes("LoadPCT").Nodes, 0, Enum_NodeType.HalfRow_Str, "107", "功率  100% ")
            ' 6 columns.
            Call AddNode(TreeView1.Nodes("Load").Nodes("LoadPCT").Nodes, 3, Enum_NodeType.HalfRow_Icon, "108", " 100% ")
            ' Value-only twin of key 108.
            Call AddNode(TreeView1.Nodes("Load").Nodes("LoadPCT").Nodes, 0, Enum_NodeType.HalfRow_Value, "109", " 100% ")

            '累计电能
            Call AddNode(TreeView1.Nodes("Load").Nodes, 0, Enum_NodeType.NoDragMove, "LoadkWh", "累計電能")
            ' "累計電能" 8 + 7 spaces + "0.0kWh " 7 = 22.
            Call AddNode(TreeView1.Nodes("Load").Nodes("LoadkWh").Nodes, 0, Enum_NodeType.FullRow_Str, "110", "累計電能       0.0kWh ")
            ' 18 columns with energy number 4.
            Call AddNode(TreeView1.Nodes("Load").Nodes("LoadkWh").Nodes, 4, Enum_NodeType.FullRow_Icon, "111", "           0.0kWh ")
            ' Value-only twin of key 111.
            Call AddNode(TreeView1.Nodes("Load").Nodes("LoadkWh").Nodes, 0, Enum_NodeType.FullRow_Value, "112", "           0.0kWh ")

            '发动机
            Call AddNode(TreeView1.Nodes, 0, Enum_NodeType.NoDragMove, "Engine", "發動機")


            '发动机速度
            Call AddNode(TreeView1.Nodes("Engine").Nodes, 0, Enum_NodeType.NoDragMove, "EngineSpeed", "發動機轉速")
            ' "發動機轉速" 10 + 4 spaces + "1500RPM " 8 = 22.
            Call AddNode(TreeView1.Nodes("Engine").Nodes("EngineSpeed").Nodes, 0, Enum_NodeType.FullRow_Str, "120", "發動機轉速    1500RPM ")
            ' 8 columns with no leading space.
            Call AddNode(TreeView1.Nodes("Engine").Nodes("EngineSpeed").Nodes, 6, Enum_NodeType.HalfRow_Icon, "122", "1500RPM ")
            ' Value-only twin of key 122.
            Call AddNode(TreeView1.Nodes("Engine").Nodes("EngineSpeed").Nodes, 0, Enum_NodeType.HalfRow_Value, "123", "1500RPM ")

            '机油压力 
            Call AddNode(TreeView1.Nodes("Engine").Nodes, 0, Enum_NodeType.NoDragMove, "OilPressure", "機油壓力")
            ' "機油壓力" 8 + 7 spaces + "500kPa " 7 = 22.
            Call AddNode(TreeView1.Nodes("Engine").Nodes("OilPressure").Nodes, 0, Enum_NodeType.FullRow_Str, "124", "機油壓力       500kPa ")
            ' Same 20-column alternate-unit row as key 125 in the simplified branch; it must
            ' change together with 551.
            Call AddNode(TreeView1.Nodes("Engine").Nodes("OilPressure").Nodes, 0, Enum_NodeType.FullRow_Str, "125", "  72.5psi    5.0bar ")
            ' 8 columns, kPa only.
            Call AddNode(TreeView1.Nodes("Engine").Nodes("OilPressure").Nodes, 7, Enum_NodeType.HalfRow_Icon, "126", " 500kPa ")
            ' Value-only twin of key 126.
            Call AddNode(TreeView1.Nodes("Engine").Nodes("OilPressure").Nodes, 0, Enum_NodeType.HalfRow_Value, "127", " 500kPa ")

            '冷却液温度
            Call AddNode(TreeView1.Nodes("Engine").Nodes, 0, Enum_NodeType.NoDragMove, "WaterTemperature", "冷却液溫度")
            ' "冷却液溫度" 10 + 7 spaces + "40℃ " 5 = 22.
            Call AddNode(TreeView1.Nodes("Engine").Nodes("WaterTemperature").Nodes, 0, Enum_NodeType.FullRow_Str, "128", "冷却液溫度       40℃ ")
            ' 6 columns with temperature number 8.
            Call AddNode(TreeView1.Nodes("Engine").Nodes("WaterTemperature").Nodes, 8, Enum_NodeType.HalfRow_Icon, "130", " 40℃ ")
            ' Value-only twin of key 130.
            Call AddNode(TreeView1.Nodes("Engine").Nodes("WaterTemperature").Nodes, 0, Enum_NodeType.HalfRow_Value, "131", " 40℃ ")

            '机油温度
            Call AddNode(TreeView1.Nodes("Engine").Nodes, 0, Enum_NodeType.NoDragMove, "OilTemperature", "機油溫度")
            ' "機油溫度" 8 + 9 spaces + "40℃ " 5 = 22.
            Call AddNode(TreeView1.Nodes("Engine").Nodes("OilTemperature").Nodes, 0, Enum_NodeType.FullRow_Str, "132", "機油溫度         40℃ ")
            ' Same text and icon number as key 130.
            Call AddNode(TreeView1.Nodes("Engine").Nodes("OilTemperature").Nodes, 8, Enum_NodeType.HalfRow_Icon, "134", " 40℃ ")
            ' Value-only twin of key 134.
            Call AddNode(TreeView1.Nodes("Engine").Nodes("OilTemperature").Nodes, 0, Enum_NodeType.HalfRow_Value, "135", " 40℃ ")

            '燃料液位，无单位
            Call AddNode(TreeView1.Nodes("Engine").Nodes, 0, Enum_NodeType.NoDragMove, "FuelLevel", "燃油位")
            ' "燃油位" is the same in both scripts, so this row matches the simplified key 136
            ' exactly.
            Call AddNode(TreeView1.Nodes("Engine").Nodes("FuelLevel").Nodes, 0, Enum_NodeType.FullRow_Str, "136", "燃油位            80% ")
            ' 5 columns with level number 9.
            Call AddNode(TreeView1.Nodes("Engine").Nodes("FuelLevel").Nodes, 9, Enum_NodeType.HalfRow_Icon, "138", " 80% ")
            ' Value-only twin of key 138.
            Call AddNode(TreeView1.Nodes("Engine").Nodes("FuelLevel").Nodes, 0, Enum_NodeType.HalfRow_Value, "139", " 80% ")

            '冷却液位，无单位
            Call AddNode(TreeView1.Nodes("Engine").Nodes, 0, Enum_NodeType.NoDragMove, "CoolantLevel", "冷却液位")
            ' Same string as the simplified key 140: "冷却液位" 8 + 10 spaces + "80% " 4 = 22.
            Call AddNode(TreeView1.Nodes("Engine").Nodes("CoolantLevel").Nodes, 0, Enum_NodeType.FullRow_Str, "140", "冷却液位          80% ")
            ' Same text and icon number as key 138.
            Call AddNode(TreeView1.Nodes("Engine").Nodes("CoolantLevel").Nodes, 9, Enum_NodeType.HalfRow_Icon, "142", " 80% ")
            ' Value-only twin of key 142.
            Call AddNode(TreeView1.Nodes("Engine").Nodes("CoolantLevel").Nodes, 0, Enum_NodeType.HalfRow_Value, "143", " 80% ")

            '启动电池
            Call AddNode(TreeView1.Nodes("Engine").Nodes, 0, Enum_NodeType.NoDragMove, "PlantBattery", "電池電壓")
            ' "電池" 4 + 12 spaces + "27.6V " 6 = 22.
            Call AddNode(TreeView1.Nodes("Engine").Nodes("PlantBattery").Nodes, 0, Enum_NodeType.FullRow_Str, "144", "電池            27.6V ")
            ' "電池" 4 + 1 + "27.6V " 6 = 11.
            Call AddNode(TreeView1.Nodes("Engine").Nodes("PlantBattery").Nodes, 0, Enum_NodeType.HalfRow_Str, "145", "電池 27.6V ")
            ' 7 columns with battery number 10.
            Call AddNode(TreeView1.Nodes("Engine").Nodes("PlantBattery").Nodes, 10, Enum_NodeType.HalfRow_Icon, "146", " 27.6V ")
            ' Value-only twin of key 146.
            Call AddNode(TreeView1.Nodes("Engine").Nodes("PlantBattery").Nodes, 0, Enum_NodeType.HalfRow_Value, "147", " 27.6V ")

            '充电机
            Call AddNode(TreeView1.Nodes("Engine").Nodes, 0, Enum_NodeType.NoDragMove, "ChargerVoltage", "充電機電壓")
            ' "充電機" 6 + 10 spaces + "27.6V " 6 = 22.
            Call AddNode(TreeView1.Nodes("Engine").Nodes("ChargerVoltage").Nodes, 0, Enum_NodeType.FullRow_Str, "148", "充電機          27.6V ")
            ' As in the simplified branch, "充電機" 6 + "27.6V" 5 fills the 11 half-row columns with
            ' no space between.
            Call AddNode(TreeView1.Nodes("Engine").Nodes("ChargerVoltage").Nodes, 0, Enum_NodeType.HalfRow_Str, "149", "充電機27.6V")
            ' 7 columns; the charger has no icon item in this branch either.
            Call AddNode(TreeView1.Nodes("Engine").Nodes("ChargerVoltage").Nodes, 0, Enum_NodeType.HalfRow_Value, "151", " 27.6V ")

            '发动机累计开机次数
            Call AddNode(TreeView1.Nodes("Engine").Nodes, 0, Enum_NodeType.NoDragMove, "EngineRunCount", "累計開機次數")
            ' "累計開機次數" 12 + 6 spaces + "100 " 4 = 22.
            Call AddNode(TreeView1.Nodes("Engine").Nodes("EngineRunCount").Nodes, 0, Enum_NodeType.FullRow_Str, "152", "累計開機次數      100 ")


            '发动机运行总时间
            Call AddNode(TreeView1.Nodes("Engine").Nodes, 0, Enum_NodeType.NoDragMove, "EngineRunTime", "累計運行時間")
            ' "累計運行" 8 + 4 spaces + "100:40:03 " 10 = 22.
            Call AddNode(TreeView1.Nodes("Engine").Nodes("EngineRunTime").Nodes, 0, Enum_NodeType.FullRow_Str, "155", "累計運行    100:40:03 ")
            ' 17 columns with run-time number 11. No value-only row follows, as in the other
            ' branches.
            Call AddNode(TreeView1.Nodes("Engine").Nodes("EngineRunTime").Nodes, 11, Enum_NodeType.FullRow_Icon, "156", "       100:40:03 ")

            '机油温度,ECU
            Call AddNode(TreeView1.Nodes("Engine").Nodes, 0, Enum_NodeType.NoDragMove, "JOilTempECU", "機油溫度(ECU)")
            ' As in the simplified branch, this text matches key 132 exactly, and only the group
            ' caption tells them apart.
            Call AddNode(TreeView1.Nodes("Engine").Nodes("JOilTempECU").Nodes, 0, Enum_NodeType.FullRow_Str, "158", "機油溫度         40℃ ")
            ' 6-column temperature value with second argument 0, like every ECU item.
            Call AddNode(TreeView1.Nodes("Engine").Nodes("JOilTempECU").Nodes, 0, Enum_NodeType.HalfRow_Value, "161", " 40℃ ")

            '燃油温度,ECU
            Call AddNode(TreeView1.Nodes("Engine").Nodes, 0, Enum_NodeType.NoDragMove, "ROilTempECU", "燃油溫度(ECU)")
            ' "燃油溫度" 8 + 9 spaces + "40℃ " 5 = 22.
            Call AddNode(TreeView1.Nodes("Engine").Nodes("ROilTempECU").Nodes, 0, Enum_NodeType.FullRow_Str, "162", "燃油溫度         40℃ ")
            ' 6 columns.
            Call AddNode(TreeView1.Nodes("Engine").Nodes("ROilTempECU").Nodes, 0, Enum_NodeType.HalfRow_Value, "165", " 40℃ ")

            '燃油压力,ECU
            Call AddNode(TreeView1.Nodes("Engine").Nodes, 0, Enum_NodeType.NoDragMove, "ROilPressureECU", "燃油壓力(ECU)")
            ' "燃油壓力" 8 + 7 spaces + "500kPa " 7 = 22.
            Call AddNode(TreeView1.Nodes("Engine").Nodes("ROilPressureECU").Nodes, 0, Enum_NodeType.FullRow_Str, "166", "燃油壓力       500kPa ")
            ' 8 columns.
            Call AddNode(TreeView1.Nodes("Engine").Nodes("ROilPressureECU").Nodes, 0, Enum_NodeType.HalfRow_Value, "169", " 500kPa ")

            '进气口温度
            Call AddNode(TreeView1.Nodes("Engine").Nodes, 0, Enum_NodeType.NoDragMove, "InletTempECU", "進氣口溫度(ECU)")
            ' "進氣口溫度" 10 + 7 spaces + "40℃ " 5 = 22.
            Call AddNode(TreeView1.Nodes("Engine").Nodes("InletTempECU").Nodes, 0, Enum_NodeType.FullRow_Str, "170", "進氣口溫度       40℃ ")
            ' 6 columns.
            Call AddNode(TreeView1.Nodes("Engine").Nodes("InletTempECU").Nodes, 0, Enum_NodeType.HalfRow_Value, "173", " 40℃ ")

            '排气口温度
            Call AddNode(TreeView1.Nodes("Engine").Nodes, 0, Enum_NodeType.NoDragMove, "ExhaustTempECU", "排氣口溫度(ECU)")
            ' "排氣口溫度" 10 + 7 + 5 = 22.
            Call AddNode(TreeView1.Nodes("Engine").Nodes("ExhaustTempECU").Nodes, 0, Enum_NodeType.FullRow_Str, "174", "排氣口溫度       40℃ ")
            ' 6 columns.
            Call AddNode(TreeView1.Nodes("Engine").Nodes("ExhaustTempECU").Nodes, 0, Enum_NodeType.HalfRow_Value, "177", " 40℃ ")

            '涡轮压力
            Call AddNode(TreeView1.Nodes("Engine").Nodes, 0, Enum_NodeType.NoDragMove, "TurboPressureECU", "渦輪壓力(ECU)")
            ' "渦輪壓力" 8 + 7 spaces + "500kPa " 7 = 22.
            Call AddNode(TreeView1.Nodes("Engine").Nodes("TurboPressureECU").Nodes, 0, Enum_NodeType.FullRow_Str, "178", "渦輪壓力       500kPa ")
            ' 8 columns.
            Call AddNode(TreeView1.Nodes("Engine").Nodes("TurboPressureECU").Nodes, 0, Enum_NodeType.HalfRow_Value, "181", " 500kPa ")

            '冷却液压力
            Call AddNode(TreeView1.Nodes("Engine").Nodes, 0, Enum_NodeType.NoDragMove, "CoolantPressureECU", "冷却液壓力(ECU)")
            ' "冷却液壓力" 10 + 5 spaces + "500kPa " 7 = 22.
            Call AddNode(TreeView1.Nodes("Engine").Nodes("CoolantPressureECU").Nodes, 0, Enum_NodeType.FullRow_Str, "182", "冷却液壓力     500kPa ")
            ' 8 columns.
            Call AddNode(TreeView1.Nodes("Engine").Nodes("CoolantPressureECU").Nodes, 0, Enum_NodeType.HalfRow_Value, "185", " 500kPa ")


            '冷却液位
            Call AddNode(TreeView1.Nodes("Engine").Nodes, 0, Enum_NodeType.NoDragMove, "CoolantLevelECU", "冷却液位(ECU)")
            ' Same text as key 140 in this branch; only the "(ECU)" caption separates them.
            Call AddNode(TreeView1.Nodes("Engine").Nodes("CoolantLevelECU").Nodes, 0, Enum_NodeType.FullRow_Str, "186", "冷却液位          80% ")
            ' Same text as key 143.
            Call AddNode(TreeView1.Nodes("Engine").Nodes("CoolantLevelECU").Nodes, 0, Enum_NodeType.HalfRow_Value, "189", " 80% ")

            '燃油消耗
            Call AddNode(TreeView1.Nodes("Engine").Nodes, 0, Enum_NodeType.NoDragMove, "FuelConsumptionECU", "燃油消耗(ECU)")
            ' "燃油消耗" is the same in both scripts, so this matches the simplified key 190.
            Call AddNode(TreeView1.Nodes("Engine").Nodes("FuelConsumptionECU").Nodes, 0, Enum_NodeType.FullRow_Str, "190", "燃油消耗        10L/h ")
            ' 7 columns.
            Call AddNode(TreeView1.Nodes("Engine").Nodes("FuelConsumptionECU").Nodes, 0, Enum_NodeType.HalfRow_Value, "193", " 10L/h ")

            '累计油耗
            Call AddNode(TreeView1.Nodes("Engine").Nodes, 0, Enum_NodeType.NoDragMove, "TotalFuelConsumptionECU", "累計燃油消耗(ECU)")
            ' "累計燃油消耗" 12 + 4 spaces + "1000L " 6 = 22.
            Call AddNode(TreeView1.Nodes("Engine").Nodes("TotalFuelConsumptionECU").Nodes, 0, Enum_NodeType.FullRow_Str, "194", "累計燃油消耗    1000L ")
            ' 7 columns.
            Call AddNode(TreeView1.Nodes("Engine").Nodes("TotalFuelConsumptionECU").Nodes, 0, Enum_NodeType.HalfRow_Value, "197", " 1000L ")

            '维护
            Call AddNode(TreeView1.Nodes, 0, Enum_NodeType.NoDragMove, "Maintenance", "維護")

            '维护时间
            Call AddNode(TreeView1.Nodes("Maintenance").Nodes, 0, Enum_NodeType.NoDragMove, "MaintenanceTime", "維護時間")
            ' "維護時間" 8 + 7 spaces + "200:00 " 7 = 22.
            Call AddNode(TreeView1.Nodes("Maintenance").Nodes("MaintenanceTime").Nodes, 0, Enum_NodeType.FullRow_Str, "117", "維護時間       200:00 ")
            ' 16 columns with maintenance-time number 5.
            Call AddNode(TreeView1.Nodes("Maintenance").Nodes("MaintenanceTime").Nodes, 5, Enum_NodeType.FullRow_Icon, "118", "         200:00 ")
            ' Value-only twin of key 118.
            Call AddNode(TreeView1.Nodes("Maintenance").Nodes("MaintenanceTime").Nodes, 0, Enum_NodeType.FullRow_Value, "119", "         200:00 ")

            '维护日期 
            Call AddNode(TreeView1.Nodes("Maintenance").Nodes, 0, Enum_NodeType.NoDragMove, "MaintenanceDate", "維護日期")
            ' "維護日期" 8 + 3 spaces + "2017-03-16 " 11 = 22.
            Call AddNode(TreeView1.Nodes("Maintenance").Nodes("MaintenanceDate").Nodes, 0, Enum_NodeType.FullRow_Str, "206", "維護日期   2017-03-16 ")
            ' 18 columns with maintenance-date number 12.
            Call AddNode(TreeView1.Nodes("Maintenance").Nodes("MaintenanceDate").Nodes, 12, Enum_NodeType.FullRow_Icon, "207", "       2017-03-16 ")
            ' Value-only twin of key 207.
            Call AddNode(TreeView1.Nodes("Maintenance").Nodes("MaintenanceDate").Nodes, 0, Enum_NodeType.FullRow_Value, "208", "       2017-03-16 ")

            '其他语言
        Else
            '状态 
            Call AddNode(TreeView1.Nodes, 0, Enum_NodeType.StatusRow, "1", "Status")
            ' The English branch keeps the same widths. Where English words are longer, they are
            ' shortened or their padding trimmed so each full row still counts 22 and each half
            ' row 11.
            Call AddNode(TreeView1.Nodes, 0, Enum_NodeType.FullPage_Alarm, "255", "Alarm page")
            '用户信息页,缺失用到了发动机压力值
            Call AddNode(TreeView1.Nodes, 0, Enum_NodeType.FullPage_UserPage, "254", "User information page")
            '日期时间
            Call AddNode(TreeView1.Nodes, 0, Enum_NodeType.NoDragMove, "DateTime", "Date and time")
            ' Same 22-column date string as the Chinese branches.
            Call AddNode(TreeView1.Nodes("DateTime").Nodes, 0, Enum_NodeType.FullRow_Value, "116", "2016-09-27 2 14:46:53 ")
            '发电
            Call AddNode(TreeView1.Nodes, 0, Enum_NodeType.NoDragMove, "Gen", "Generator")

            'L-N
            Call AddNode(TreeView1.Nodes("Gen").Nodes, 0, Enum_NodeType.NoDragMove, "Gen3PPVolt", "Gens 3P phase voltage")
            ' "Gens" is 4 letters, the same width as "發電" or "发电", so the rest of the string
            ' matches the Chinese rows.
            Call AddNode(TreeView1.Nodes("Gen").Nodes("Gen3PPVolt").Nodes, 0, Enum_NodeType.FullRow_Str, "2", "Gens(L-N)220 220 220V ")
            ' 18 columns; the label-free icon rows read the same in every language.
            Call AddNode(TreeView1.Nodes("Gen").Nodes("Gen3PPVolt").Nodes, 1, Enum_NodeType.FullRow_Icon, "3", "(L-N)220 220 220V ")
            ' Same text as key 4 in every branch.
            Call AddNode(TreeView1.Nodes("Gen").Nodes("Gen3PPVolt").Nodes, 0, Enum_NodeType.FullRow_Value, "4", "     220 220 220V ")

            '2P3W
            Call AddNode(TreeView1.Nodes("Gen").Nodes, 0, Enum_NodeType.NoDragMove, "Gen2P3LVolt", "Gens 2P3W voltage")
            ' "Gens" 4 + 5 spaces + "110 110 220V " 13 = 22.
            Call AddNode(TreeView1.Nodes("Gen").Nodes("Gen2P3LVolt").Nodes, 0, Enum_NodeType.FullRow_Str, "5", "Gens     110 110 220V ")
            ' 18 columns, generator number 1.
            Call AddNode(TreeView1.Nodes("Gen").Nodes("Gen2P3LVolt").Nodes, 1, Enum_NodeType.FullRow_Icon, "6", "     110 110 220V ")
            ' Same text as key 7 everywhere.
            Call AddNode(TreeView1.Nodes("Gen").Nodes("Gen2P3LVolt").Nodes, 0, Enum_NodeType.FullRow_Value, "7", "     110 110 220V ")

            '3P L-L
            Call AddNode(TreeView1.Nodes("Gen").Nodes, 0, Enum_NodeType.NoDragMove, "Gen3PLVolt", "Gens 3P line voltage")
            ' "Gens" 4 + "(L-L)" 5 + 13 = 22.
            Call AddNode(TreeView1.Nodes("Gen").Nodes("Gen3PLVolt").Nodes, 0, Enum_NodeType.FullRow_Str, "8", "Gens(L-L)380 380 380V ")
            ' 18 columns.
            Call AddNode(TreeView1.Nodes("Gen").Nodes("Gen3PLVolt").Nodes, 1, Enum_NodeType.FullRow_Icon, "9", "(L-L)380 380 380V ")
            ' Value-only twin of key 9.
            Call AddNode(TreeView1.Nodes("Gen").Nodes("Gen3PLVolt").Nodes, 0, Enum_NodeType.FullRow_Value, "10", "     380 380 380V ")

            'A相电压
            Call AddNode(TreeView1.Nodes("Gen").Nodes, 0, Enum_NodeType.NoDragMove, "GenAPVolt", "Gens A phase voltage")
            ' "Gens" 4 + "(L1-N)" 6 + 7 spaces + "220V " 5 = 22.
            Call AddNode(TreeView1.Nodes("Gen").Nodes("GenAPVolt").Nodes, 0, Enum_NodeType.FullRow_Str, "11", "Gens(L1-N)       220V ")
            ' "Gens" 4 + 2 + "220V " 5 = 11.
            Call AddNode(TreeView1.Nodes("Gen").Nodes("GenAPVolt").Nodes, 0, Enum_NodeType.HalfRow_Str, "12", "Gens  220V ")
            ' 7 columns, as in the Chinese branches.
            Call AddNode(TreeView1.Nodes("Gen").Nodes("GenAPVolt").Nodes, 1, Enum_NodeType.HalfRow_Icon, "13", "  220V ")
            ' Value-only twin of key 13.
            Call AddNode(TreeView1.Nodes("Gen").Nodes("GenAPVolt").Nodes, 0, Enum_NodeType.HalfRow_Value, "14", "  220V ")

            '平均相电压
            Call AddNode(TreeView1.Nodes("Gen").Nodes, 0, Enum_NodeType.NoDragMove, "GenAveragePVolt", "Gens avg phase voltage")
            ' "Gens" 4 + "(LN AVG)" 8 + 5 + 5 = 22.
            Call AddNode(TreeView1.Nodes("Gen").Nodes("GenAveragePVolt").Nodes, 0, Enum_NodeType.FullRow_Str, "15", "Gens(LN AVG)     220V ")
            ' 11 columns, the same text as key 12 in this branch.
            Call AddNode(TreeView1.Nodes("Gen").Nodes("GenAveragePVolt").Nodes, 0, Enum_NodeType.HalfRow_Str, "16", "Gens  220V ")
            ' 8 columns.
            Call AddNode(TreeView1.Nodes("Gen").Nodes("GenAveragePVolt").Nodes, 1, Enum_NodeType.HalfRow_Icon, "17", "   220V ")
            ' Value-only twin of key 17.
            Call AddNode(TreeView1.Nodes("Gen").Nodes("GenAveragePVolt").Nodes, 0, Enum_NodeType.HalfRow_Value, "18", "   220V ")

            '平均线电压
            Call AddNode(TreeView1.Nodes("Gen").Nodes, 0, Enum_NodeType.NoDragMove, "GenAverageLVolt", "Gens avg line voltage")
            ' "Gens" 4 + "(LL AVG)" 8 + 5 + "380V " 5 = 22.
            Call AddNode(TreeView1.Nodes("Gen").Nodes("GenAverageLVolt").Nodes, 0, Enum_NodeType.FullRow_Str, "19", "Gens(LL AVG)     380V ")
            ' 11 columns.
            Call AddNode(TreeView1.Nodes("Gen").Nodes("GenAverageLVolt").Nodes, 0, Enum_NodeType.HalfRow_Str, "20", "Gens  380V ")
            ' 8 columns.
            Call AddNode(TreeView1.Nodes("Gen").Nodes("GenAverageLVolt").Nodes, 1, Enum_NodeType.HalfRow_Icon, "21", "   380V ")
            ' Value-only twin of key 21.
            Call AddNode(TreeView1.Nodes("Gen").Nodes("GenAverageLVolt").Nodes, 0, Enum_NodeType.HalfRow_Value, "22", "   380V ")

            '频率
            Call AddNode(TreeView1.Nodes("Gen").Nodes, 0, Enum_NodeType.NoDragMove, "GenFrequency", "Generator frequency")
            ' "GensFreq:" 9 columns equals "发电频率:" 8 + 1, so the same 2 + 6 + 5 spacing gives 22.
            Call AddNode(TreeView1.Nodes("Gen").Nodes("GenFrequency").Nodes, 0, Enum_NodeType.FullRow_Str, "23", "GensFreq:  50.0Hz     ")
            ' 8 columns, the same in all branches.
            Call AddNode(TreeView1.Nodes("Gen").Nodes("GenFrequency").Nodes, 1, Enum_NodeType.HalfRow_Icon, "25", " 50.0Hz ")
            ' Value-only twin of key 25.
            Call AddNode(TreeView1.Nodes("Gen").Nodes("GenFrequency").Nodes, 0, Enum_NodeType.HalfRow_Value, "26", " 50.0Hz ")
            '相序
            Call AddNode(TreeView1.Nodes("Gen").Nodes, 0, Enum_NodeType.NoDragMove, "GenPhase", "Generator phase")
            ' "Phase" is 5 letters, so 4 spaces follow instead of 5 to reach 22 with the 13-column
            ' angle text.
            Call AddNode(TreeView1.Nodes("Gen").Nodes("GenPhase").Nodes, 0, Enum_NodeType.FullRow_Str, "27", "Phase    0°120°240°")
            ' 16 columns, generator number 1.
            Call AddNode(TreeView1.Nodes("Gen").Nodes("GenPhase").Nodes, 1, Enum_NodeType.FullRow_Icon, "28", "   0°120°240°")
            ' Value-only copy of key 28.
            Call AddNode(TreeView1.Nodes("Gen").Nodes("GenPhase").Nodes, 0, Enum_NodeType.FullRow_Value, "29", "   0°120°240°")

            '市电
            Call AddNode(TreeView1.Nodes, 0, Enum_NodeType.NoDragMove, "Mains", "Mains")

            'L-N
            Call AddNode(TreeView1.Nodes("Mains").Nodes, 0, Enum_NodeType.NoDragMove, "Mains3PPVolt", "Mains 3P phase voltage")
            ' "Main" keeps the 4-column prefix; "Mains(L-N)220 220 220V " would be 23 columns.
            Call AddNode(TreeView1.Nodes("Mains").Nodes("Mains3PPVolt").Nodes, 0, Enum_NodeType.FullRow_Str, "33", "Main(L-N)220 220 220V ")
            ' 18 columns, mains number 2.
            Call AddNode(TreeView1.Nodes("Mains").Nodes("Mains3PPVolt").Nodes, 2, Enum_NodeType.FullRow_Icon, "34", "(L-N)220 220 220V ")
            ' Same text as key 35 in every branch.
            Call AddNode(TreeView1.Nodes("Mains").Nodes("Mains3PPVolt").Nodes, 0, Enum_NodeType.FullRow_Value, "35", "     220 220 220V ")

            '2P3W
            Call AddNode(TreeView1.Nodes("Mains").Nodes, 0, Enum_NodeType.NoDragMove, "Mains2P3LVolt", "Mains 2P3W voltage")
            ' "Main" 4 + 5 spaces + 13 = 22, the same split as "市电".
            Call AddNode(TreeView1.Nodes("Mains").Nodes("Mains2P3LVolt").Nodes, 0, Enum_NodeType.FullRow_Str, "36", "Main     110 110 220V ")
            ' 18 columns.
            Call AddNode(TreeView1.Nodes("Mains").Nodes("Mains2P3LVolt").Nodes, 2, Enum_NodeType.FullRow_Icon, "37", "     110 110 220V ")
            ' Value-only copy of key 37.
            Call AddNode(TreeView1.Nodes("Mains").Nodes("Mains2P3LVolt").Nodes, 0, Enum_NodeType.FullRow_Value, "38", "     110 110 220V ")

            '3P L-L
            Call AddNode(TreeView1.Nodes("Mains").Nodes, 0, Enum_NodeType.NoDragMove, "Mains3PLVolt", "Mains 3P line voltage")
            ' "Main" 4 + "(L-L)" 5 + 13 = 22.
            Call AddNode(TreeView1.Nodes("Mains").Nodes("Mains3PLVolt").Nodes, 0, Enum_NodeType.FullRow_Str, "39", "Main(L-L)380 380 380V ")
            ' 18 columns, mains number 2.
            Call AddNode(TreeView1.Nodes("Mains").Nodes("Mains3PLVolt").Nodes, 2, Enum_NodeType.FullRow_Icon, "40", "(L-L)380 380 380V ")
            ' Value-only twin of key 40.
            Call AddNode(TreeView1.Nodes("Mains").Nodes("Mains3PLVolt").Nodes, 0, Enum_NodeType.FullRow_Value, "41", "     380 380 380V ")

            'A相电压
            Call AddNode(TreeView1.Nodes("Mains").Nodes, 0, Enum_NodeType.NoDragMove, "MainsAPVolt", "Mains A phase voltage")
            ' "Main" 4 + "(L1-N)" 6 + 7 spaces + "220V " 5 = 22.
            Call AddNode(TreeView1.Nodes("Mains").Nodes("MainsAPVolt").Nodes, 0, Enum_NodeType.FullRow_Str, "42", "Main(L1-N)       220V ")
            ' "Main" 4 + 2 spaces + "220V " 5 = 11.
            Call AddNode(TreeView1.Nodes("Mains").Nodes("MainsAPVolt").Nodes, 0, Enum_NodeType.HalfRow_Str, "43", "Main  220V ")
            ' 8 columns, as in the Chinese branches.
            Call AddNode(TreeView1.Nodes("Mains").Nodes("MainsAPVolt").Nodes, 2, Enum_NodeType.HalfRow_Icon, "44", "   220V ")
            ' Value-only twin of key 44.
            Call AddNode(TreeView1.Nodes("Mains").Nodes("MainsAPVolt").Nodes, 0, Enum_NodeType.HalfRow_Value, "45", "   220V ")

            '平均相电压
            Call AddNode(TreeView1.Nodes("Mains").Nodes, 0, Enum_NodeType.NoDragMove, "MainsAveragePVolt", "Mains avg phase voltage")
            ' "Main" 4 + "(LN AVG)" 8 + 5 + 5 = 22.
            Call AddNode(TreeView1.Nodes("Mains").Nodes("MainsAveragePVolt").Nodes, 0, Enum_NodeType.FullRow_Str, "46", "Main(LN AVG)     220V ")
            ' 11 columns.
            Call AddNode(TreeView1.Nodes("Mains").Nodes("MainsAveragePVolt").Nodes, 0, Enum_NodeType.HalfRow_Str, "47", "Main  220V ")
            ' 8 columns.
            Call AddNode(TreeView1.Nodes("Mains").Nodes("MainsAveragePVolt").Nodes, 2, Enum_NodeType.HalfRow_Icon, "48", "   220V ")
            ' Value-only twin of key 48.
            Call AddNode(TreeView1.Nodes("Mains").Nodes("MainsAveragePVolt").Nodes, 0, Enum_NodeType.HalfRow_Value, "49", "   220V ")

            '平均线电压
            Call AddNode(TreeView1.Nodes("Mains").Nodes, 0, Enum_NodeType.NoDragMove, "MainsAverageLVolt", "Mains avg line voltage")
            ' "Main" 4 + "(LL AVG)" 8 + 5 + "380V " 5 = 22.
            Call AddNode(TreeView1.Nodes("Mains").Nodes("MainsAverageLVolt").Nodes, 0, Enum_NodeType.FullRow_Str, "50", "Main(LL AVG)     380V ")
            ' 11 columns.
            Call AddNode(TreeView1.Nodes("Mains").Nodes("MainsAverageLVolt").Nodes, 0, Enum_NodeType.HalfRow_Str, "51", "Main  380V ")
            ' 8 columns.
            Call AddNode(TreeView1.Nodes("Mains").Nodes("MainsAverageLVolt").Nodes, 2, Enum_NodeType.HalfRow_Icon, "52", "   380V ")
            ' Value-only twin of key 52.
            Call AddNode(TreeView1.Nodes("Mains").Nodes("MainsAverageLVolt").Nodes, 0, Enum_NodeType.HalfRow_Value, "53", "   380V ")

            '频率
            Call AddNode(TreeView1.Nodes("Mains").Nodes, 0, Enum_NodeType.NoDragMove, "MainsFrequency", "Mains frequency")
            ' "MainFreq:" is 9 columns like "GensFreq:", keeping 22.
            Call AddNode(TreeView1.Nodes("Mains").Nodes("MainsFrequency").Nodes, 0, Enum_NodeType.FullRow_Str, "54", "MainFreq:  50.0Hz     ")
            ' 8 columns, mains number 2.
            Call AddNode(TreeView1.Nodes("Mains").Nodes("MainsFrequency").Nodes, 2, Enum_NodeType.HalfRow_Icon, "56", " 50.0Hz ")
            ' Value-only twin of key 56.
            Call AddNode(TreeView1.Nodes("Mains").Nodes("MainsFrequency").Nodes, 0, Enum_NodeType.HalfRow_Value, "57", " 50.0Hz ")
            '相序
            Call AddNode(TreeView1.Nodes("Mains").Nodes, 0, Enum_NodeType.NoDragMove, "MainsPhase", "Mains phase")
            ' Same string as key 27 in this branch: "Phase" 5 + 4 spaces + 13 = 22.
            Call AddNode(TreeView1.Nodes("Mains").Nodes("MainsPhase").Nodes, 0, Enum_NodeType.FullRow_Str, "58", "Phase    0°120°240°")
            ' 16 columns, mains number 2.
            Call AddNode(TreeView1.Nodes("Mains").Nodes("MainsPhase").Nodes, 2, Enum_NodeType.FullRow_Icon, "59", "   0°120°240°")
            ' Value-only copy of key 59.
            Call AddNode(TreeView1.Nodes("Mains").Nodes("MainsPhase").Nodes, 0, Enum_NodeType.FullRow_Value, "60", "   0°120°240°")

            '负载
            Call AddNode(TreeView1.Nodes, 0, Enum_NodeType.NoDragMove, "Load", "Load")

            '3Pcurrent
            Call AddNode(TreeView1.Nodes("Load").Nodes, 0, Enum_NodeType.NoDragMove, "Load3PCurrent", "Load 3P current")
            ' "Amp" is 3 letters, so 3 spaces follow instead of 2 to reach 22 with the 16-column
            ' readings.
            Call AddNode(TreeView1.Nodes("Load").Nodes("Load3PCurrent").Nodes, 0, Enum_NodeType.FullRow_Str, "64", "Amp   0.0  0.0  0.0 A ")
            ' 17 columns; the leading space stands where the label's last pad was.
            Call AddNode(TreeView1.Nodes("Load").Nodes("Load3PCurrent").Nodes, 3, Enum_NodeType.FullRow_Icon, "65", " 0.0  0.0  0.0 A ")
            ' Value-only twin of key 65.
            Call AddNode(TreeView1.Nodes("Load").Nodes("Load3PCurrent").Nodes, 0, Enum_NodeType.FullRow_Value, "66", " 0.0  0.0  0.0 A ")

            '2P3Wcurrent
            Call AddNode(TreeView1.Nodes("Load").Nodes, 0, Enum_NodeType.NoDragMove, "Load2PCurrent", "Load 2P3W current")
            ' Same 22-column text as key 64 in this branch.
            Call AddNode(TreeView1.Nodes("Load").Nodes("Load2PCurrent").Nodes, 0, Enum_NodeType.FullRow_Str, "67", "Amp   0.0  0.0  0.0 A ")
            ' 17 columns.
            Call AddNode(TreeView1.Nodes("Load").Nodes("Load2PCurrent").Nodes, 3, Enum_NodeType.FullRow_Icon, "68", " 0.0  0.0  0.0 A ")
            ' Same text as key 66.
            Call AddNode(TreeView1.Nodes("Load").Nodes("Load2PCurrent").Nodes, 0, Enum_NodeType.FullRow_Value, "69", " 0.0  0.0  0.0 A ")

            '最大电流
            Call AddNode(TreeView1.Nodes("Load").Nodes, 0, Enum_NodeType.NoDragMove, "LoadMaxCurrent", "Load max current")
            ' "Amp(MAX)" is 8 columns, one fewer than "电流(MAX)", so one more pad space keeps the
            ' row at 22 with "0.0 A " 6 at the end.
            Call AddNode(TreeView1.Nodes("Load").Nodes("LoadMaxCurrent").Nodes, 0, Enum_NodeType.FullRow_Str, "70", "Amp(MAX)        0.0 A ")
            ' "Amp" 3 + 2 spaces + "0.0 A " 6 = 11, one more pad space than "电流 0.0 A ".
            Call AddNode(TreeView1.Nodes("Load").Nodes("LoadMaxCurrent").Nodes, 0, Enum_NodeType.HalfRow_Str, "71", "Amp  0.0 A ")
            ' 8 columns.
            Call AddNode(TreeView1.Nodes("Load").Nodes("LoadMaxCurrent").Nodes, 3, Enum_NodeType.HalfRow_Icon, "72", "  0.0 A ")
            ' Value-only twin of key 72.
            Call AddNode(TreeView1.Nodes("Load").Nodes("LoadMaxCurrent").Nodes, 0, Enum_NodeType.HalfRow_Value, "73", "  0.0 A ")

            '相电流
            Call AddNode(TreeView1.Nodes("Load").Nodes, 0, Enum_NodeType.NoDragMove, "LoadAPCurrent", "Load A phase current")
            ' "Amp(L1)" is one column narrower than "电流(L1)", and the padding widens by one so the
            ' reading still ends at column 22.
            Call AddNode(TreeView1.Nodes("Load").Nodes("LoadAPCurrent").Nodes, 0, Enum_NodeType.FullRow_Str, "74", "Amp(L1)         0.0 A ")
            ' Same 11-column text as key 71 in this branch.
            Call AddNode(TreeView1.Nodes("Load").Nodes("LoadAPCurrent").Nodes, 0, Enum_NodeType.HalfRow_Str, "75", "Amp  0.0 A ")
            ' 7 columns.
            Call AddNode(TreeView1.Nodes("Load").Nodes("LoadAPCurrent").Nodes, 3, Enum_NodeType.HalfRow_Icon, "76", " 0.0 A ")
            ' Value-only twin of key 76.
            Call AddNode(TreeView1.Nodes("Load").Nodes("LoadAPCurrent").Nodes, 0, Enum_NodeType.HalfRow_Value, "77", " 0.0 A ")

            '3Pkw
            Call AddNode(TreeView1.Nodes("Load").Nodes, 0, Enum_NodeType.NoDragMove, "Load3PkW", "Load 3P kW")
            ' "Power" 5 + the 17-column icon text of key 79 = 22, so this full row is exactly the
            ' label followed by the icon sample.
            Call AddNode(TreeView1.Nodes("Load").Nodes("Load3PkW").Nodes, 0, Enum_NodeType.FullRow_Str, "78", "Power   0    0    0kW ")
            ' 17 columns.
            Call AddNode(TreeView1.Nodes("Load").Nodes("Load3PkW").Nodes, 3, Enum_NodeType.FullRow_Icon, "79", "   0    0    0kW ")
            ' Value-only twin of key 79.
            Call AddNode(TreeView1.Nodes("Load").Nodes("Load3PkW").Nodes, 0, Enum_NodeType.FullRow_Value, "80", "   0    0    0kW ")

            '总有功功率
            Call AddNode(TreeView1.Nodes("Load").Nodes, 0, Enum_NodeType.NoDragMove, "LoadTotalkW", "Load total kW")
            ' "Power" is one column wider than "功率", so the gap before "0% " is one space shorter
            ' than in the Chinese key 90, keeping 22.
            Call AddNode(TreeView1.Nodes("Load").Nodes("LoadTotalkW").Nodes, 0, Enum_NodeType.FullRow_Str, "90", "Power 0.0kW        0% ")
            ' "Power" 5 + 1 + "0.0kW" 5 = 11, so this half row has no trailing space, unlike key
            ' 91 in the Chinese branches.
            Call AddNode(TreeView1.Nodes("Load").Nodes("LoadTotalkW").Nodes, 0, Enum_NodeType.HalfRow_Str, "91", "Power 0.0kW")
            ' 8 columns, kW only.
            Call AddNode(TreeView1.Nodes("Load").Nodes("LoadTotalkW").Nodes, 3, Enum_NodeType.HalfRow_Icon, "92", "  0.0kW ")
            ' Same 10-column packed text as in the Chinese branches.
            Call AddNode(TreeView1.Nodes("Load").Nodes("LoadTotalkW").Nodes, 0, Enum_NodeType.HalfRow_Value, "93", "0.0kW  0% ")

            '总无功功率
            Call AddNode(TreeView1.Nodes("Load").Nodes, 0, Enum_NodeType.NoDragMove, "LoadTotalkvar", "Load total kvar")
            ' "Power" 5 + 10 spaces + "0.0kvar" 7 = 22, with no trailing space.
            Call AddNode(TreeView1.Nodes("Load").Nodes("LoadTotalkvar").Nodes, 0, Enum_NodeType.FullRow_Str, "94", "Power          0.0kvar")
            ' Same ASCII string in all three branches.
            Call AddNode(TreeView1.Nodes("Load").Nodes("LoadTotalkvar").Nodes, 0, Enum_NodeType.HalfRow_Str, "95", "Q   0.0kvar")
            ' 8 columns.
            Call AddNode(TreeView1.Nodes("Load").Nodes("LoadTotalkvar").Nodes, 3, Enum_NodeType.HalfRow_Icon, "96", " 0.0kvar")
            ' Value-only twin of key 96.
            Call AddNode(TreeView1.Nodes("Load").Nodes("LoadTotalkvar").Nodes, 0, Enum_NodeType.HalfRow_Value, "97", " 0.0kvar")

            '总视在功率
            Call AddNode(TreeView1.Nodes("Load").Nodes, 0, Enum_NodeType.NoDragMove, "LoadTotalkVA", "Load total KVA")
            ' "Power" 5 + 10 spaces + "0.0kVA " 7 = 22.
            Call AddNode(TreeView1.Nodes("Load").Nodes("LoadTotalkVA").Nodes, 0, Enum_NodeType.FullRow_Str, "98", "Power          0.0kVA ")
            ' Same ASCII string in all three branches.
            Call AddNode(TreeView1.Nodes("Load").Nodes("LoadTotalkVA").Nodes, 0, Enum_NodeType.HalfRow_Str, "99", "PS  0.0kVA ")
            ' 8 columns.
            Call AddNode(TreeView1.Nodes("Load").Nodes("LoadTotalkVA").Nodes, 3, Enum_NodeType.HalfRow_Icon, "100", " 0.0kVA ")
            ' Value-only twin of key 100.
            Call AddNode(TreeView1.Nodes("Load").Nodes("LoadTotalkVA").Nodes, 0, Enum_NodeType.HalfRow_Value, "101", " 0.0kVA ")

            '平均功率因数
            Call AddNode(TreeView1.Nodes("Load").Nodes, 0, Enum_NodeType.NoDragMove, "LoadAveragePF", "Load avg power factor")
            ' Identical to key 102 in the Chinese branches.
            Call AddNode(TreeView1.Nodes("Load").Nodes("LoadAveragePF").Nodes, 0, Enum_NodeType.FullRow_Str, "102", "PF            0.00    ")
            ' 11 columns.
            Call AddNode(TreeView1.Nodes("Load").Nodes("LoadAveragePF").Nodes, 0, Enum_NodeType.HalfRow_Str, "103", "PF  0.00   ")
            ' "0.0" aligned under key 103's value, 11 columns.
            Call AddNode(TreeView1.Nodes("Load").Nodes("LoadAveragePF").Nodes, 0, Enum_NodeType.HalfRow_Value, "105", "    0.00   ")

            '负载百分比   
            '1*HalfRow_Str + 2*Values,但是没法对齐,考虑问题
            Call AddNode(TreeView1.Nodes("Load").Nodes, 0, Enum_NodeType.NoDragMove, "LoadPCT", "Load percentage")
            ' "Power" 5 + 12 spaces + "100% " 5 = 22.
            Call AddNode(TreeView1.Nodes("Load").Nodes("LoadPCT").Nodes, 0, Enum_NodeType.FullRow_Str, "106", "Power            100% ")
            ' "Power" 5 + 1 space + "100% " 5 = 11.
            Call AddNode(TreeView1.Nodes("Load").Nodes("LoadPCT").Nodes, 0, Enum_NodeType.HalfRow_Str, "107", "Power 100% ")
            ' 6 columns.
            Call AddNode(TreeView1.Nodes("Load").Nodes("LoadPCT").Nodes, 3, Enum_NodeType.HalfRow_Icon, "108", " 100% ")
            ' Value-only twin of key 108.
            Call AddNode(TreeView1.Nodes("Load").Nodes("LoadPCT").Nodes, 0, Enum_NodeType.HalfRow_Value, "109", " 100% ")

            '累计电能
            Call AddNode(TreeView1.Nodes("Load").Nodes, 0, Enum_NodeType.NoDragMove, "LoadkWh", "Total energy")
            ' "Energy" 6 + 9 spaces + "0.0kWh " 7 = 22.
            Call AddNode(TreeView1.Nodes("Load").Nodes("LoadkWh").Nodes, 0, Enum_NodeType.FullRow_Str, "110", "Energy         0.0kWh ")
            ' 18 columns with energy number 4.
            Call AddNode(TreeView1.Nodes("Load").Nodes("LoadkWh").Nodes, 4, Enum_NodeType.FullRow_Icon, "111", "           0.0kWh ")
            ' Value-only twin of key 111.
            Call AddNode(TreeView1.Nodes("Load").Nodes("LoadkWh").Nodes, 0, Enum_NodeType.FullRow_Value, "112", "           0.0kWh ")

            '发动机
            Call AddNode(TreeView1.Nodes, 0, Enum_NodeType.NoDragMove, "Engine", "Engine")


            '发动机速度
            Call AddNode(TreeView1.Nodes("Engine").Nodes, 0, Enum_NodeType.NoDragMove, "EngineSpeed", "Speed")
            ' "Speed" 5 + 9 spaces + "1500RPM " 8 = 22.
            Call AddNode(TreeView1.Nodes("Engine").Nodes("EngineSpeed").Nodes, 0, Enum_NodeType.FullRow_Str, "120", "Speed         1500RPM ")
            ' 8 columns with no leading space.
            Call AddNode(TreeView1.Nodes("Engine").Nodes("EngineSpeed").Nodes, 6, Enum_NodeType.HalfRow_Icon, "122", "1500RPM ")
            ' Value-only twin of key 122.
            Call AddNode(TreeView1.Nodes("Engine").Nodes("EngineSpeed").Nodes, 0, Enum_NodeType.HalfRow_Value, "123", "1500RPM ")

            '机油压力 
            Call AddNode(TreeView1.Nodes("Engine").Nodes, 0, Enum_NodeType.NoDragMove, "OilPressure", "Oil pressure")
            ' "Oil pressure" 12 + 3 spaces + "500kPa " 7 = 22.
            Call AddNode(TreeView1.Nodes("Engine").Nodes("OilPressure").Nodes, 0, Enum_NodeType.FullRow_Str, "124", "Oil pressure   500kPa ")
            ' Same 20-column alternate-unit row as key 125; it must change together with 873.
            Call AddNode(TreeView1.Nodes("Engine").Nodes("OilPressure").Nodes, 0, Enum_NodeType.FullRow_Str, "125", "  72.5psi    5.0bar ")
            ' 8 columns, kPa only.
            Call AddNode(TreeView1.Nodes("Engine").Nodes("OilPressure").Nodes, 7, Enum_NodeType.HalfRow_Icon, "126", " 500kPa ")
            ' Value-only twin of key 126.
            Call AddNode(TreeView1.Nodes("Engine").Nodes("OilPressure").Nodes, 0, Enum_NodeType.HalfRow_Value, "127", " 500kPa ")

            '冷却液温度
            Call AddNode(TreeView1.Nodes("Engine").Nodes, 0, Enum_NodeType.NoDragMove, "WaterTemperature", "Coolant temperature")
            ' "Coolant temp" 12 + 5 spaces + "40℃ " 5 = 22, with ℃ still counted as two columns.
            Call AddNode(TreeView1.Nodes("Engine").Nodes("WaterTemperature").Nodes, 0, Enum_NodeType.FullRow_Str, "128", "Coolant temp     40℃ ")
            ' 6 columns with temperature number 8.
            Call AddNode(TreeView1.Nodes("Engine").Nodes("WaterTemperature").Nodes, 8, Enum_NodeType.HalfRow_Icon, "130", " 40℃ ")
            ' Value-only twin of key 130.
            Call AddNode(TreeView1.Nodes("Engine").Nodes("WaterTemperature").Nodes, 0, Enum_NodeType.HalfRow_Value, "131", " 40℃ ")

            '机油温度
            Call AddNode(TreeView1.Nodes("Engine").Nodes, 0, Enum_NodeType.NoDragMove, "OilTemperature", "Oil temperature")
            ' "Oil temp" 8 + 9 spaces + "40℃ " 5 = 22.
            Call AddNode(TreeView1.Nodes("Engine").Nodes("OilTemperature").Nodes, 0, Enum_NodeType.FullRow_Str, "132", "Oil temp         40℃ ")
            ' Same text and icon number as key 130.
            Call AddNode(TreeView1.Nodes("Engine").Nodes("OilTemperature").Nodes, 8, Enum_NodeType.HalfRow_Icon, "134", " 40℃ ")
            ' Value-only twin of key 134.
            Call AddNode(TreeView1.Nodes("Engine").Nodes("OilTemperature").Nodes, 0, Enum_NodeType.HalfRow_Value, "135", " 40℃ ")

            '燃料液位，无单位
            Call AddNode(TreeView1.Nodes("Engine").Nodes, 0, Enum_NodeType.NoDragMove, "FuelLevel", "Fuel level")
            ' "Fuel level" 10 + 8 spaces + "80% " 4 = 22.
            Call AddNode(TreeView1.Nodes("Engine").Nodes("FuelLevel").Nodes, 0, Enum_NodeType.FullRow_Str, "136", "Fuel level        80% ")
            ' 5 columns with level number 9.
            Call AddNode(TreeView1.Nodes("Engine").Nodes("FuelLevel").Nodes, 9, Enum_NodeType.HalfRow_Icon, "138", " 80% ")
            ' Value-only twin of key 138.
            Call AddNode(TreeView1.Nodes("Engine").Nodes("FuelLevel").Nodes, 0, Enum_NodeType.HalfRow_Value, "139", " 80% ")

            '冷却液位，无单位
            Call AddNode(TreeView1.Nodes("Engine").Nodes, 0, Enum_NodeType.NoDragMove, "CoolantLevel", "Coolant level")
            ' "Coolant level" 13 + 5 spaces + "80% " 4 = 22.
            Call AddNode(TreeView1.Nodes("Engine").Nodes("CoolantLevel").Nodes, 0, Enum_NodeType.FullRow_Str, "140", "Coolant level     80% ")
            ' Same text and icon number as key 138.
            Call AddNode(TreeView1.Nodes("Engine").Nodes("CoolantLevel").Nodes, 9, Enum_NodeType.HalfRow_Icon, "142", " 80% ")
            ' Value-only twin of key 142.
            Call AddNode(TreeView1.Nodes("Engine").Nodes("CoolantLevel").Nodes, 0, Enum_NodeType.HalfRow_Value, "143", " 80% ")

            '启动电池
            Call AddNode(TreeView1.Nodes("Engine").Nodes, 0, Enum_NodeType.NoDragMove, "PlantBattery", "Plant battery")
            ' "BAT" 3 + 13 spaces + "27.6V " 6 = 22.
            Call AddNode(TreeView1.Nodes("Engine").Nodes("PlantBattery").Nodes, 0, Enum_NodeType.FullRow_Str, "144", "BAT             27.6V ")
            ' "BAT" 3 + 2 spaces + "27.6V " 6 = 11, the half-row width.
            Call AddNode(TreeView1.Nodes("Engine").Nodes("PlantBattery").Nodes, 0, Enum_NodeType.HalfRow_Str, "145", "BAT  27.6V ")
            ' 7 columns with battery number 10.
            Call AddNode(TreeView1.Nodes("Engine").Nodes("PlantBattery").Nodes, 10, Enum_NodeType.HalfRow_Icon, "146", " 27.6V ")
            ' Value-only twin of key 146.
            Call AddNode(TreeView1.Nodes("Engine").Nodes("PlantBattery").Nodes, 0, Enum_NodeType.HalfRow_Value, "147", " 27.6V ")

            '充电机
            Call AddNode(TreeView1.Nodes("Engine").Nodes, 0, Enum_NodeType.NoDragMove, "ChargerVoltage", "Charger voltage")
            ' "W/L" 3 + 13 spaces + "27.6V " 6 = 22. The half row below is 3 + 2 + 6 = 11.
            Call AddNode(TreeView1.Nodes("Engine").Nodes("ChargerVoltage").Nodes, 0, Enum_NodeType.FullRow_Str, "148", "W/L             27.6V ")
            Call AddNode(TreeView1.Nodes("Engine").Nodes("ChargerVoltage").Nodes, 0, Enum_NodeType.HalfRow_Str, "149", "W/L  27.6V ")
            ' 7 columns; no icon item here either.
            Call AddNode(TreeView1.Nodes("Engine").Nodes("ChargerVoltage").Nodes, 0, Enum_NodeType.HalfRow_Value, "151", " 27.6V ")

            '发动机累计开机次数
            Call AddNode(TreeView1.Nodes("Engine").Nodes, 0, Enum_NodeType.NoDragMove, "EngineRunCount", "Total start times")
            ' "Starts" 6 + 12 spaces + "100 " 4 = 22.
            Call AddNode(TreeView1.Nodes("Engine").Nodes("EngineRunCount").Nodes, 0, Enum_NodeType.FullRow_Str, "152", "Starts            100 ")


            '发动机运行总时间
            Call AddNode(TreeView1.Nodes("Engine").Nodes, 0, Enum_NodeType.NoDragMove, "EngineRunTime", "Total run time")
            ' "RunHours" 8 + 4 spaces + "100:40:03 " 10 = 22, the same split as "累计运行".
            Call AddNode(TreeView1.Nodes("Engine").Nodes("EngineRunTime").Nodes, 0, Enum_NodeType.FullRow_Str, "155", "RunHours    100:40:03 ")
            ' 17 columns with run-time number 11.
            Call AddNode(TreeView1.Nodes("Engine").Nodes("EngineRunTime").Nodes, 11, Enum_NodeType.FullRow_Icon, "156", "       100:40:03 ")

            '机油温度,ECU
            Call AddNode(TreeView1.Nodes("Engine").Nodes, 0, Enum_NodeType.NoDragMove, "JOilTempECU", "Oil temperature(ECU)")
            ' Unlike key 132's "Oil temp", this label ends with a period. The English texts of the
            ' two oil temperature items therefore differ, while the Chinese ones are identical.
            Call AddNode(TreeView1.Nodes("Engine").Nodes("JOilTempECU").Nodes, 0, Enum_NodeType.FullRow_Str, "158", "Oil temp.        40℃ ")
            ' 6 columns, second argument 0.
            Call AddNode(TreeView1.Nodes("Engine").Nodes("JOilTempECU").Nodes, 0, Enum_NodeType.HalfRow_Value, "161", " 40℃ ")

            '燃油温度,ECU
            Call AddNode(TreeView1.Nodes("Engine").Nodes, 0, Enum_NodeType.NoDragMove, "ROilTempECU", "Fuel temperature(ECU)")
            ' "Fuel temp." 10 + 7 spaces + "40℃ " 5 = 22.
            Call AddNode(TreeView1.Nodes("Engine").Nodes("ROilTempECU").Nodes, 0, Enum_NodeType.FullRow_Str, "162", "Fuel temp.       40℃ ")
            ' 6 columns.
            Call AddNode(TreeView1.Nodes("Engine").Nodes("ROilTempECU").Nodes, 0, Enum_NodeType.HalfRow_Value, "165", " 40℃ ")

            '燃油压力,ECU
            Call AddNode(TreeView1.Nodes("Engine").Nodes, 0, Enum_NodeType.NoDragMove, "ROilPressureECU", "Fuel pressure(ECU)")
            ' "Fuel pressure" 13 + 2 spaces + "500kPa " 7 = 22.
            Call AddNode(TreeView1.Nodes("Engine").Nodes("ROilPressureECU").Nodes, 0, Enum_NodeType.FullRow_Str, "166", "Fuel pressure  500kPa ")
            ' 8 columns.
            Call AddNode(TreeView1.Nodes("Engine").Nodes("ROilPressureECU").Nodes, 0, Enum_NodeType.HalfRow_Value, "169", " 500kPa ")

            '进气口温度
            Call AddNode(TreeView1.Nodes("Engine").Nodes, 0, Enum_NodeType.NoDragMove, "InletTempECU", "Inlet temperature(ECU)")
            ' "Inlet temp." 11 + 6 spaces + "40℃ " 5 = 22.
            Call AddNode(TreeView1.Nodes("Engine").Nodes("InletTempECU").Nodes, 0, Enum_NodeType.FullRow_Str, "170", "Inlet temp.      40℃ ")
            ' 6 columns.
            Call AddNode(TreeView1.Nodes("Engine").Nodes("InletTempECU").Nodes, 0, Enum_NodeType.HalfRow_Value, "173", " 40℃ ")

            '排气口温度
            Call AddNode(TreeView1.Nodes("Engine").Nodes, 0, Enum_NodeType.NoDragMove, "ExhaustTempECU", "Exhaust temperature(ECU)")
            ' "Exhaust temp." 13 + 4 spaces + "40℃ " 5 = 22.
            Call AddNode(TreeView1.Nodes("Engine").Nodes("ExhaustTempECU").Nodes, 0, Enum_NodeType.FullRow_Str, "174", "Exhaust temp.    40℃ ")
            ' 6 columns.
            Call AddNode(TreeView1.Nodes("Engine").Nodes("ExhaustTempECU").Nodes, 0, Enum_NodeType.HalfRow_Value, "177", " 40℃ ")

            '涡轮压力
            Call AddNode(TreeView1.Nodes("Engine").Nodes, 0, Enum_NodeType.NoDragMove, "TurboPressureECU", "Turbo pressure(ECU)")
            ' "Turbo pressure" 14 + 1 space + "500kPa " 7 = 22. A longer label would leave no room
            ' for the single separating space.
            Call AddNode(TreeView1.Nodes("Engine").Nodes("TurboPressureECU").Nodes, 0, Enum_NodeType.FullRow_Str, "178", "Turbo pressure 500kPa ")
            ' 8 columns.
            Call AddNode(TreeView1.Nodes("Engine").Nodes("TurboPressureECU").Nodes, 0, Enum_NodeType.HalfRow_Value, "181", " 500kPa ")

            '冷却液压力
            Call AddNode(TreeView1.Nodes("Engine").Nodes, 0, Enum_NodeType.NoDragMove, "CoolantPressureECU", "Coolant pressure(ECU)")
            ' "Coolant press." 14 + 1 space + "500kPa " 7 = 22; the full word would overflow.
            Call AddNode(TreeView1.Nodes("Engine").Nodes("CoolantPressureECU").Nodes, 0, Enum_NodeType.FullRow_Str, "182", "Coolant press. 500kPa ")
            ' 8 columns; the abbreviated label changes only the full row.
            Call AddNode(TreeView1.Nodes("Engine").Nodes("CoolantPressureECU").Nodes, 0, Enum_NodeType.HalfRow_Value, "185", " 500kPa ")


            '冷却液位
            Call AddNode(TreeView1.Nodes("Engine").Nodes, 0, Enum_NodeType.NoDragMove, "CoolantLevelECU", "Coolant level(ECU)")
            ' Same text as key 140 in this branch; only the "(ECU)" caption separates them.
            Call AddNode(TreeView1.Nodes("Engine").Nodes("CoolantLevelECU").Nodes, 0, Enum_NodeType.FullRow_Str, "186", "Coolant level     80% ")
            ' Same text as key 143.
            Call AddNode(TreeView1.Nodes("Engine").Nodes("CoolantLevelECU").Nodes, 0, Enum_NodeType.HalfRow_Value, "189", " 80% ")

            '燃油消耗
            Call AddNode(TreeView1.Nodes("Engine").Nodes, 0, Enum_NodeType.NoDragMove, "FuelConsumptionECU", "Fuel consumption(ECU)")
            ' "Fuel consum." 12 + 4 spaces + "10L/h " 6 = 22.
            Call AddNode(TreeView1.Nodes("Engine").Nodes("FuelConsumptionECU").Nodes, 0, Enum_NodeType.FullRow_Str, "190", "Fuel consum.    10L/h ")
            ' 7 columns.
            Call AddNode(TreeView1.Nodes("Engine").Nodes("FuelConsumptionECU").Nodes, 0, Enum_NodeType.HalfRow_Value, "193", " 10L/h ")

            '累计油耗
            Call AddNode(TreeView1.Nodes("Engine").Nodes, 0, Enum_NodeType.NoDragMove, "TotalFuelConsumptionECU", "Total fuel consumption(ECU)")
            ' "TotalFuelUsed" 13 + 3 spaces + "1000L " 6 = 22.
            Call AddNode(TreeView1.Nodes("Engine").Nodes("TotalFuelConsumptionECU").Nodes, 0, Enum_NodeType.FullRow_Str, "194", "TotalFuelUsed   1000L ")
            ' 7 columns.
            Call AddNode(TreeView1.Nodes("Engine").Nodes("TotalFuelConsumptionECU").Nodes, 0, Enum_NodeType.HalfRow_Value, "197", " 1000L ")

            '维护
            Call AddNode(TreeView1.Nodes, 0, Enum_NodeType.NoDragMove, "Maintenance", "Maintenance")

            '维护时间
            Call AddNode(TreeView1.Nodes("Maintenance").Nodes, 0, Enum_NodeType.NoDragMove, "MaintenanceTime", "Maintenance time")
            ' "Maintenance" 11 + 4 spaces + "200:00 " 7 = 22.
            Call AddNode(TreeView1.Nodes("Maintenance").Nodes("MaintenanceTime").Nodes, 0, Enum_NodeType.FullRow_Str, "117", "Maintenance    200:00 ")
            ' 16 columns with maintenance-time number 5.
            Call AddNode(TreeView1.Nodes("Maintenance").Nodes("MaintenanceTime").Nodes, 5, Enum_NodeType.FullRow_Icon, "118", "         200:00 ")
            ' Value-only twin of key 118.
            Call AddNode(TreeView1.Nodes("Maintenance").Nodes("MaintenanceTime").Nodes, 0, Enum_NodeType.FullRow_Value, "119", "         200:00 ")

            '维护日期 
            Call AddNode(TreeView1.Nodes("Maintenance").Nodes, 0, Enum_NodeType.NoDragMove, "MaintenanceDate", "Maintenance date")
            ' No space follows "Maintenance" because 11 + "2017-03-16 " 11 already makes 22.
            Call AddNode(TreeView1.Nodes("Maintenance").Nodes("MaintenanceDate").Nodes, 0, Enum_NodeType.FullRow_Str, "206", "Maintenance2017-03-16 ")
            ' 18 columns with maintenance-date number 12.
            Call AddNode(TreeView1.Nodes("Maintenance").Nodes("MaintenanceDate").Nodes, 12, Enum_NodeType.FullRow_Icon, "207", "       2017-03-16 ")
            ' Value-only twin of key 207.
            Call AddNode(TreeView1.Nodes("Maintenance").Nodes("MaintenanceDate").Nodes, 0, Enum_NodeType.FullRow_Value, "208", "       2017-03-16 ")

        End If

        ' End the update of the TreeView. 
        TreeView1.EndUpdate()

    End Sub

End Class
