Imports CommonPrj

#Region "Form"

Partial Public Class Frm_UserPage_X400
    Inherits Form

    '-------------------------------------------------------------------------------------------------
    'LoadTreeview
    '加载树


    Private Sub LoadTreeview()
        ' The palette is rebuilt from scratch. Clear comes first, so calling this again replaces
        ' every node instead of appending a second copy of each group.
        TreeView1.Nodes.Clear()
        ' Painting stays suspended from here until EndUpdate at the end of the method. Any early
        ' exit added in between must also call EndUpdate, or the tree stops redrawing.
        TreeView1.BeginUpdate()

        ' The three language branches must build the same tree. Every entry needs the same key,
        ' node type, parent and second argument in each branch, and only the display text may
        ' differ. A key or type changed in one branch alone makes the tree different per language.
        ' Any Language value other than Chinese or Traditional falls through to the English
        ' branch.
        If Common.Language = Common._Language.Chinese Then

            ' These three root items have placeable types and no children, unlike the NoDragMove
            ' headers that follow. Their keys are used exactly as written.
            AddNode(TreeView1.Nodes, 0, Enum_NodeType.StatusRow, "1", "状态行")
            ' The alarm and user pages take keys 255 and 254, well above 208, the highest reading
            ' key in this method. New readings can be numbered upward from 208 without reaching
            ' them.
            AddNode(TreeView1.Nodes, 0, Enum_NodeType.FullPage_Alarm, "255", "报警页")
            ' This page node is added straight to the root collection with no children. Anything
            ' placed under it would have to be reached through the key "254", the way the
            ' word-keyed groups are reached below.
            AddNode(TreeView1.Nodes, 0, Enum_NodeType.FullPage_UserPage, "254", "用户信息页")
            ' Date and time is a header with a single FullRow_Value child. No text, icon or
            ' half-row form is offered for it.
            AddNode(TreeView1.Nodes, 0, Enum_NodeType.NoDragMove, "DateTime", "日期时间")
            ' The text is fixed sample layout only. Nothing here reads the clock.
            AddNode(TreeView1.Nodes("DateTime").Nodes, 0, Enum_NodeType.FullRow_Value, "116", "2016-09-27 2 14:46:53 ")

            ' Each group header is added with a word key, and its children are reached by looking
            ' that key up again through the Nodes indexer. That indexer returns Nothing for a key
            ' it does not hold. So a misspelt key, or a header moved below its first child, throws
            ' NullReferenceException on .Nodes. Keys are unique at each level, which matters
            ' because a lookup returns the first node with a matching key.
            AddNode(TreeView1.Nodes, 0, Enum_NodeType.NoDragMove, "Gen", "发电")
            ' Each reading is itself a NoDragMove header, and its children are the forms of that
            ' reading that can be placed. Only the forms listed are offered. A reading without
            ' HalfRow children cannot be put in half a row, and one without Icon children has no
            ' icon form.
            AddNode(TreeView1.Nodes("Gen").Nodes, 0, Enum_NodeType.NoDragMove, "Gen3PPVolt", "发电三相相电压")
            ' Full-row text samples are padded to 22 display columns, with each Chinese glyph
            ' counting as two. Here 2 glyphs (4) + "(L-N)" (5) + "220 220 220V " (13) = 22. Keep
            ' that width when a label is reworded, in every language.
            AddNode(TreeView1.Nodes("Gen").Nodes("Gen3PPVolt").Nodes, 0, Enum_NodeType.FullRow_Str, "2", "发电(L-N)220 220 220V ")
            ' The second argument is 0 on every Str and Value node and non-zero only on Icon
            ' nodes. Within a group it is shared: every generator icon uses 1, mains 2 and load 3.
            ' An Icon node copied into another group would otherwise keep the number of the group
            ' it came from.
            AddNode(TreeView1.Nodes("Gen").Nodes("Gen3PPVolt").Nodes, 1, Enum_NodeType.FullRow_Icon, "3", "(L-N)220 220 220V ")
            ' The value-only sample keeps leading blanks so the numbers sit in the same columns as
            ' in the icon sample above. Both are 18 characters, with the digits starting at column
            ' 6.
            AddNode(TreeView1.Nodes("Gen").Nodes("Gen3PPVolt").Nodes, 0, Enum_NodeType.FullRow_Value, "4", "     220 220 220V ")

            ' Two-phase three-wire sample: two legs of 110 V to neutral and 220 V across them,
            ' since 110 + 110 = 220.
            AddNode(TreeView1.Nodes("Gen").Nodes, 0, Enum_NodeType.NoDragMove, "Gen2P3LVolt", "发电二相三线电压")
            ' Width: "发电" (4) + 5 blanks + "110 110 220V " (13) = 22. This reading has no (L-N) or
            ' (L-L) tag, so five blanks take the tag's place and the numbers start in the same
            ' column as in the three-phase rows.
            AddNode(TreeView1.Nodes("Gen").Nodes("Gen2P3LVolt").Nodes, 0, Enum_NodeType.FullRow_Str, "5", "发电     110 110 220V ")
            ' The three-phase icon form keeps its five-character tag, but this icon form has five
            ' blanks instead. So here the icon and value-only forms are the same 18-column string.
            AddNode(TreeView1.Nodes("Gen").Nodes("Gen2P3LVolt").Nodes, 1, Enum_NodeType.FullRow_Icon, "6", "     110 110 220V ")
            ' Key 7 closes the 5 to 7 run for this reading. The next reading resumes at 8 with no
            ' gap, because every form of this reading is full-row.
            AddNode(TreeView1.Nodes("Gen").Nodes("Gen2P3LVolt").Nodes, 0, Enum_NodeType.FullRow_Value, "7", "     110 110 220V ")


            ' The line voltage sample matches the phase sample above: 220 V × √3 ≈ 381 V, shown as
            ' 380 V.
            AddNode(TreeView1.Nodes("Gen").Nodes, 0, Enum_NodeType.NoDragMove, "Gen3PLVolt", "发电三相线电压")
            ' Width: "发电" (4) + "(L-L)" (5) + "380 380 380V " (13) = 22. This is the phase-voltage
            ' layout with the tag changed from L-N to L-L.
            AddNode(TreeView1.Nodes("Gen").Nodes("Gen3PLVolt").Nodes, 0, Enum_NodeType.FullRow_Str, "8", "发电(L-L)380 380 380V ")
            ' The icon form drops only the label and keeps "(L-L)", giving 5 + 13 = 18 columns,
            ' just as the phase-voltage icon keeps "(L-N)".
            AddNode(TreeView1.Nodes("Gen").Nodes("Gen3PLVolt").Nodes, 1, Enum_NodeType.FullRow_Icon, "9", "(L-L)380 380 380V ")
            ' Five leading blanks stand where the tag sits in the icon form, so the value-only
            ' form is also 18 columns and its digits start at column 6.
            AddNode(TreeView1.Nodes("Gen").Nodes("Gen3PLVolt").Nodes, 0, Enum_NodeType.FullRow_Value, "10", "     380 380 380V ")

            ' Single-phase readings offer both widths. Half-row text is 11 columns, half of the
            ' 22-column full row: "发电" (4) + 2 blanks + "220V " (5) = 11.
            AddNode(TreeView1.Nodes("Gen").Nodes, 0, Enum_NodeType.NoDragMove, "GenAPVolt", "发电A相电压")
            ' Width: "发电" (4) + "(L1-N)" (6) + 7 blanks + "220V " (5) = 22. The single value is
            ' pushed to the right end of the row, where the last of the three-phase values sits.
            AddNode(TreeView1.Nodes("Gen").Nodes("GenAPVolt").Nodes, 0, Enum_NodeType.FullRow_Str, "11", "发电(L1-N)       220V ")
            ' The half text key 12 sits between full text 11 and half icon 13. That is the form
            ' order the numbering follows for a reading that offers all four forms.
            AddNode(TreeView1.Nodes("Gen").Nodes("GenAPVolt").Nodes, 0, Enum_NodeType.HalfRow_Str, "12", "发电  220V ")
            ' The half icon sample is 7 columns, two blanks and "220V ", which leaves 4 of the 11
            ' half-row columns free.
            AddNode(TreeView1.Nodes("Gen").Nodes("GenAPVolt").Nodes, 1, Enum_NodeType.HalfRow_Icon, "13", "  220V ")
            ' The half value repeats the half icon string exactly, so both put "220V" in the same
            ' columns of the half row.
            AddNode(TreeView1.Nodes("Gen").Nodes("GenAPVolt").Nodes, 0, Enum_NodeType.HalfRow_Value, "14", "  220V ")

            ' The average phase reading has the same four forms and widths as the single-phase one
            ' above, and keys 15 to 18 run in the same order.
            AddNode(TreeView1.Nodes("Gen").Nodes, 0, Enum_NodeType.NoDragMove, "GenAveragePVolt", "发电平均相电压")
            ' Width: "发电" (4) + "(LN AVG)" (8) + 5 blanks + "220V " (5) = 22. The longer tag is
            ' balanced by two fewer blanks than in the (L1-N) row above.
            AddNode(TreeView1.Nodes("Gen").Nodes("GenAveragePVolt").Nodes, 0, Enum_NodeType.FullRow_Str, "15", "发电(LN AVG)     220V ")
            ' This is the same 11-column string as the single-phase half text at key 12, so the
            ' half-row form of this reading carries no AVG tag.
            AddNode(TreeView1.Nodes("Gen").Nodes("GenAveragePVolt").Nodes, 0, Enum_NodeType.HalfRow_Str, "16", "发电  220V ")
            ' This half icon is 8 columns, three blanks and "220V ". That is one blank wider than
            ' the single-phase half icon at key 13.
            AddNode(TreeView1.Nodes("Gen").Nodes("GenAveragePVolt").Nodes, 1, Enum_NodeType.HalfRow_Icon, "17", "   220V ")
            ' Same 8-column string as the half icon, so the icon and value-only forms of this
            ' reading line up with each other.
            AddNode(TreeView1.Nodes("Gen").Nodes("GenAveragePVolt").Nodes, 0, Enum_NodeType.HalfRow_Value, "18", "   220V ")

            ' The average line reading uses 380 V samples, consistent with 220 V × √3 ≈ 381 V,
            ' with keys 19 to 22 in form order.
            AddNode(TreeView1.Nodes("Gen").Nodes, 0, Enum_NodeType.NoDragMove, "GenAverageLVolt", "发电平均线电压")
            ' Width: "发电" (4) + "(LL AVG)" (8) + 5 blanks + "380V " (5) = 22. The spacing is the
            ' average phase row's, with 380 in place of 220.
            AddNode(TreeView1.Nodes("Gen").Nodes("GenAverageLVolt").Nodes, 0, Enum_NodeType.FullRow_Str, "19", "发电(LL AVG)     380V ")
            ' Half text: "发电" (4) + 2 blanks + "380V " (5) = 11.
            AddNode(TreeView1.Nodes("Gen").Nodes("GenAverageLVolt").Nodes, 0, Enum_NodeType.HalfRow_Str, "20", "发电  380V ")
            ' The half icon is again three blanks and the value, 8 columns.
            AddNode(TreeView1.Nodes("Gen").Nodes("GenAverageLVolt").Nodes, 1, Enum_NodeType.HalfRow_Icon, "21", "   380V ")
            ' Key 22 ends the generator voltage readings, and frequency follows at 23.
            AddNode(TreeView1.Nodes("Gen").Nodes("GenAverageLVolt").Nodes, 0, Enum_NodeType.HalfRow_Value, "22", "   380V ")

            ' Within a reading, keys run in form order: full text, then half text, half icon and
            ' half value, as in 11 to 14 above. Frequency has no half text, so its keys go 23, 25,
            ' 26 and leave 24 unused. Keys are given as they stand and are not renumbered.
            AddNode(TreeView1.Nodes("Gen").Nodes, 0, Enum_NodeType.NoDragMove, "GenFrequency", "发电频率")
            ' Width: "发电频率" (8) + ":" (1) + 2 blanks + "50.0Hz" (6) + 5 blanks = 22. The value
            ' sits left of centre and the trailing blanks pad the row out.
            AddNode(TreeView1.Nodes("Gen").Nodes("GenFrequency").Nodes, 0, Enum_NodeType.FullRow_Str, "23", "发电频率:  50.0Hz     ")
            ' Half icon: one blank + "50.0Hz" + one blank = 8 columns. Frequency has no
            ' FullRow_Icon, so its icon form exists only at half width.
            AddNode(TreeView1.Nodes("Gen").Nodes("GenFrequency").Nodes, 1, Enum_NodeType.HalfRow_Icon, "25", " 50.0Hz ")
            ' The half value uses the same 8-column string as the half icon above.
            AddNode(TreeView1.Nodes("Gen").Nodes("GenFrequency").Nodes, 0, Enum_NodeType.HalfRow_Value, "26", " 50.0Hz ")

            ' The phase sequence sample is three phases 120° apart. The ° sign counts as two
            ' columns, so "相序" (4) + 5 blanks + 7 digits + 3 × 2 = 22.
            AddNode(TreeView1.Nodes("Gen").Nodes, 0, Enum_NodeType.NoDragMove, "GenPhase", "发电相序")
            ' The label "相序" carries no generator word, so this full text is the same string as
            ' the mains phase sample at key 58.
            AddNode(TreeView1.Nodes("Gen").Nodes("GenPhase").Nodes, 0, Enum_NodeType.FullRow_Str, "27", "相序     0°120°240°")
            ' Icon sample: 3 blanks + 7 digits + 3 degree signs × 2 = 16 columns.
            AddNode(TreeView1.Nodes("Gen").Nodes("GenPhase").Nodes, 1, Enum_NodeType.FullRow_Icon, "28", "   0°120°240°")
            ' The value-only form equals the icon form. Key 29 is the last generator key. The
            ' mains group starts at 33, and no node in this method uses keys 30 to 32.
            AddNode(TreeView1.Nodes("Gen").Nodes("GenPhase").Nodes, 0, Enum_NodeType.FullRow_Value, "29", "   0°120°240°")

            ' Mains mirrors Gen reading for reading, with its own key numbers starting at 33, and
            ' every mains icon uses 2 instead of 1.
            AddNode(TreeView1.Nodes, 0, Enum_NodeType.NoDragMove, "Mains", "市电")
            ' Each mains key is the matching generator key plus 31: 2 becomes 33, 11 becomes 42,
            ' 23 becomes 54 and 29 becomes 60. A reading added to one group needs its twin
            ' numbered with the same offset to keep that pattern.
            AddNode(TreeView1.Nodes("Mains").Nodes, 0, Enum_NodeType.NoDragMove, "Mains3PPVolt", "市电三相相电压")
            ' Width: "市电" (4) + "(L-N)" (5) + "220 220 220V " (13) = 22. Only the two label glyphs
            ' differ from the generator row.
            AddNode(TreeView1.Nodes("Mains").Nodes("Mains3PPVolt").Nodes, 0, Enum_NodeType.FullRow_Str, "33", "市电(L-N)220 220 220V ")
            ' The second argument is 2 here, where the generator twin at key 3 passes 1. The text
            ' is otherwise identical.
            AddNode(TreeView1.Nodes("Mains").Nodes("Mains3PPVolt").Nodes, 2, Enum_NodeType.FullRow_Icon, "34", "(L-N)220 220 220V ")
            ' Key 35 = 4 + 31, the value-only twin of the generator form.
            AddNode(TreeView1.Nodes("Mains").Nodes("Mains3PPVolt").Nodes, 0, Enum_NodeType.FullRow_Value, "35", "     220 220 220V ")

            ' Keys 36 to 38 mirror generator keys 5 to 7.
            AddNode(TreeView1.Nodes("Mains").Nodes, 0, Enum_NodeType.NoDragMove, "Mains2P3LVolt", "市电二相三线电压")
            ' Width: "市电" (4) + 5 blanks + "110 110 220V " (13) = 22.
            AddNode(TreeView1.Nodes("Mains").Nodes("Mains2P3LVolt").Nodes, 0, Enum_NodeType.FullRow_Str, "36", "市电     110 110 220V ")
            ' The icon and value forms share the 18-column string, as they do for the generator.
            AddNode(TreeView1.Nodes("Mains").Nodes("Mains2P3LVolt").Nodes, 2, Enum_NodeType.FullRow_Icon, "37", "     110 110 220V ")
            AddNode(TreeView1.Nodes("Mains").Nodes("Mains2P3LVolt").Nodes, 0, Enum_NodeType.FullRow_Value, "38", "     110 110 220V ")


            ' Keys 39 to 41 mirror generator keys 8 to 10, since 8 + 31 = 39.
            AddNode(TreeView1.Nodes("Mains").Nodes, 0, Enum_NodeType.NoDragMove, "Mains3PLVolt", "市电三相线电压")
            ' Width: "市电" (4) + "(L-L)" (5) + "380 380 380V " (13) = 22.
            AddNode(TreeView1.Nodes("Mains").Nodes("Mains3PLVolt").Nodes, 0, Enum_NodeType.FullRow_Str, "39", "市电(L-L)380 380 380V ")
            ' The icon form keeps the "(L-L)" tag for 18 columns and passes second argument 2.
            AddNode(TreeView1.Nodes("Mains").Nodes("Mains3PLVolt").Nodes, 2, Enum_NodeType.FullRow_Icon, "40", "(L-L)380 380 380V ")
            AddNode(TreeView1.Nodes("Mains").Nodes("Mains3PLVolt").Nodes, 0, Enum_NodeType.FullRow_Value, "41", "     380 380 380V ")

            ' Keys 42 to 45 mirror generator keys 11 to 14, in the same form order.
            AddNode(TreeView1.Nodes("Mains").Nodes, 0, Enum_NodeType.NoDragMove, "MainsAPVolt", "市电A相电压")
            ' Width: "市电" (4) + "(L1-N)" (6) + 7 blanks + "220V " (5) = 22.
            AddNode(TreeView1.Nodes("Mains").Nodes("MainsAPVolt").Nodes, 0, Enum_NodeType.FullRow_Str, "42", "市电(L1-N)       220V ")
            ' Half text: "市电" (4) + 2 blanks + "220V " (5) = 11.
            AddNode(TreeView1.Nodes("Mains").Nodes("MainsAPVolt").Nodes, 0, Enum_NodeType.HalfRow_Str, "43", "市电  220V ")
            ' This half icon is "   220V " with three blanks (8 columns), where the generator twin
            ' at key 13 has two blanks (7 columns).
            AddNode(TreeView1.Nodes("Mains").Nodes("MainsAPVolt").Nodes, 2, Enum_NodeType.HalfRow_Icon, "44", "   220V ")
            ' The half value matches the half icon string, 8 columns.
            AddNode(TreeView1.Nodes("Mains").Nodes("MainsAPVolt").Nodes, 0, Enum_NodeType.HalfRow_Value, "45", "   220V ")

            ' Keys 46 to 49 mirror generator keys 15 to 18.
            AddNode(TreeView1.Nodes("Mains").Nodes, 0, Enum_NodeType.NoDragMove, "MainsAveragePVolt", "市电平均相电压")
            ' Width: "市电" (4) + "(LN AVG)" (8) + 5 blanks + "220V " (5) = 22.
            AddNode(TreeView1.Nodes("Mains").Nodes("MainsAveragePVolt").Nodes, 0, Enum_NodeType.FullRow_Str, "46", "市电(LN AVG)     220V ")
            AddNode(TreeView1.Nodes("Mains").Nodes("MainsAveragePVolt").Nodes, 0, Enum_NodeType.HalfRow_Str, "47", "市电  220V ")
            ' Second argument 2, like the other mains icons. The string is the same 8-column form
            ' the generator twin at key 17 uses.
            AddNode(TreeView1.Nodes("Mains").Nodes("MainsAveragePVolt").Nodes, 2, Enum_NodeType.HalfRow_Icon, "48", "   220V ")
            AddNode(TreeView1.Nodes("Mains").Nodes("MainsAveragePVolt").Nodes, 0, Enum_NodeType.HalfRow_Value, "49", "   220V ")

            ' Keys 50 to 53 mirror generator keys 19 to 22.
            AddNode(TreeView1.Nodes("Mains").Nodes, 0, Enum_NodeType.NoDragMove, "MainsAverageLVolt", "市电平均线电压")
            ' Width: "市电" (4) + "(LL AVG)" (8) + 5 blanks + "380V " (5) = 22.
            AddNode(TreeView1.Nodes("Mains").Nodes("MainsAverageLVolt").Nodes, 0, Enum_NodeType.FullRow_Str, "50", "市电(LL AVG)     380V ")
            ' Half text: "市电" (4) + 2 blanks + "380V " (5) = 11.
            AddNode(TreeView1.Nodes("Mains").Nodes("MainsAverageLVolt").Nodes, 0, Enum_NodeType.HalfRow_Str, "51", "市电  380V ")
            AddNode(TreeView1.Nodes("Mains").Nodes("MainsAverageLVolt").Nodes, 2, Enum_NodeType.HalfRow_Icon, "52", "   380V ")
            AddNode(TreeView1.Nodes("Mains").Nodes("MainsAverageLVolt").Nodes, 0, Enum_NodeType.HalfRow_Value, "53", "   380V ")

            ' Mains frequency mirrors generator frequency and skips key 55 the same way 24 is
            ' skipped there.
            AddNode(TreeView1.Nodes("Mains").Nodes, 0, Enum_NodeType.NoDragMove, "MainsFrequency", "市电频率")
            ' Width: "市电频率" (8) + ":" (1) + 2 blanks + "50.0Hz" (6) + 5 blanks = 22, the same
            ' spacing as the generator row.
            AddNode(TreeView1.Nodes("Mains").Nodes("MainsFrequency").Nodes, 0, Enum_NodeType.FullRow_Str, "54", "市电频率:  50.0Hz     ")
            ' Key 56 = 25 + 31. As with the generator, mains frequency has no full-row icon form.
            AddNode(TreeView1.Nodes("Mains").Nodes("MainsFrequency").Nodes, 2, Enum_NodeType.HalfRow_Icon, "56", " 50.0Hz ")
            AddNode(TreeView1.Nodes("Mains").Nodes("MainsFrequency").Nodes, 0, Enum_NodeType.HalfRow_Value, "57", " 50.0Hz ")

            ' Keys 58 to 60 mirror generator keys 27 to 29, and all three texts are the same
            ' strings the generator phase forms use.
            AddNode(TreeView1.Nodes("Mains").Nodes, 0, Enum_NodeType.NoDragMove, "MainsPhase", "市电相序")
            ' The label "相序" has no mains word, so this text equals the generator phase text at
            ' key 27.
            AddNode(TreeView1.Nodes("Mains").Nodes("MainsPhase").Nodes, 0, Enum_NodeType.FullRow_Str, "58", "相序     0°120°240°")
            ' The icon form is the 16-column string with second argument 2.
            AddNode(TreeView1.Nodes("Mains").Nodes("MainsPhase").Nodes, 2, Enum_NodeType.FullRow_Icon, "59", "   0°120°240°")
            ' Key 60 is the last mains key. The load group starts at 64, and no node here uses
            ' keys 61 to 63.
            AddNode(TreeView1.Nodes("Mains").Nodes("MainsPhase").Nodes, 0, Enum_NodeType.FullRow_Value, "60", "   0°120°240°")

            ' Load current and power icons all use 3, while the energy total below uses 4.
            AddNode(TreeView1.Nodes, 0, Enum_NodeType.NoDragMove, "Load", "负载")
            ' Load keys start at 64. Three-phase current takes 64 to 66, in the order full text,
            ' full icon, value-only.
            AddNode(TreeView1.Nodes("Load").Nodes, 0, Enum_NodeType.NoDragMove, "Load3PCurrent", "负载三相电流")
            ' Width: "电流" (4) + 2 blanks + "0.0  0.0  0.0 A " (16) = 22. Each value is three
            ' characters, with two blanks between values.
            AddNode(TreeView1.Nodes("Load").Nodes("Load3PCurrent").Nodes, 0, Enum_NodeType.FullRow_Str, "64", "电流  0.0  0.0  0.0 A ")
            ' Icon sample: one blank + the 16-character values = 17 columns.
            AddNode(TreeView1.Nodes("Load").Nodes("Load3PCurrent").Nodes, 3, Enum_NodeType.FullRow_Icon, "65", " 0.0  0.0  0.0 A ")
            ' The value-only form repeats the icon string, so both are 17 columns.
            AddNode(TreeView1.Nodes("Load").Nodes("Load3PCurrent").Nodes, 0, Enum_NodeType.FullRow_Value, "66", " 0.0  0.0  0.0 A ")

            ' This reading uses the same three-value sample as the three-phase current. Only the
            ' keys 67 to 69 and the header label set it apart.
            AddNode(TreeView1.Nodes("Load").Nodes, 0, Enum_NodeType.NoDragMove, "Load2PCurrent", "负载二相三线电流")
            ' Same 22-column text as key 64.
            AddNode(TreeView1.Nodes("Load").Nodes("Load2PCurrent").Nodes, 0, Enum_NodeType.FullRow_Str, "67", "电流  0.0  0.0  0.0 A ")
            ' Second argument 3, matching the other load current icons.
            AddNode(TreeView1.Nodes("Load").Nodes("Load2PCurrent").Nodes, 3, Enum_NodeType.FullRow_Icon, "68", " 0.0  0.0  0.0 A ")
            AddNode(TreeView1.Nodes("Load").Nodes("Load2PCurrent").Nodes, 0, Enum_NodeType.FullRow_Value, "69", " 0.0  0.0  0.0 A ")

            ' Keys 70 to 73 follow the four-form order.
            AddNode(TreeView1.Nodes("Load").Nodes, 0, Enum_NodeType.NoDragMove, "LoadMaxCurrent", "负载最大电流")
            ' Width: "电流" (4) + "(MAX)" (5) + 7 blanks + "0.0 A " (6) = 22.
            AddNode(TreeView1.Nodes("Load").Nodes("LoadMaxCurrent").Nodes, 0, Enum_NodeType.FullRow_Str, "70", "电流(MAX)       0.0 A ")
            ' Half text: "电流" (4) + 1 blank + "0.0 A " (6) = 11.
            AddNode(TreeView1.Nodes("Load").Nodes("LoadMaxCurrent").Nodes, 0, Enum_NodeType.HalfRow_Str, "71", "电流 0.0 A ")
            ' Half icon: 2 blanks + "0.0 A " = 8 columns.
            AddNode(TreeView1.Nodes("Load").Nodes("LoadMaxCurrent").Nodes, 3, Enum_NodeType.HalfRow_Icon, "72", "  0.0 A ")
            AddNode(TreeView1.Nodes("Load").Nodes("LoadMaxCurrent").Nodes, 0, Enum_NodeType.HalfRow_Value, "73", "  0.0 A ")

            ' Keys 74 to 77 follow the four-form order for this phase.
            AddNode(TreeView1.Nodes("Load").Nodes, 0, Enum_NodeType.NoDragMove, "LoadAPCurrent", "负载A相电流")
            ' Width: "电流" (4) + "(L1)" (4) + 8 blanks + "0.0 A " (6) = 22.
            AddNode(TreeView1.Nodes("Load").Nodes("LoadAPCurrent").Nodes, 0, Enum_NodeType.FullRow_Str, "74", "电流(L1)        0.0 A ")
            ' This is the same 11-column half text as the maximum current at key 71.
            AddNode(TreeView1.Nodes("Load").Nodes("LoadAPCurrent").Nodes, 0, Enum_NodeType.HalfRow_Str, "75", "电流 0.0 A ")
            ' This half icon is 7 columns, one blank + "0.0 A ". That is one column narrower than
            ' the maximum-current icon at key 72.
            AddNode(TreeView1.Nodes("Load").Nodes("LoadAPCurrent").Nodes, 3, Enum_NodeType.HalfRow_Icon, "76", " 0.0 A ")
            AddNode(TreeView1.Nodes("Load").Nodes("LoadAPCurrent").Nodes, 0, Enum_NodeType.HalfRow_Value, "77", " 0.0 A ")

            ' This reading has three values in one row, so it offers only full-row forms, each 18
            ' or 22 columns wide.
            AddNode(TreeView1.Nodes("Load").Nodes, 0, Enum_NodeType.NoDragMove, "Load3PkW", "负载三相有功功率")
            ' Width: "有功" (4) + 4 blanks + "0" + 4 blanks + "0" + 4 blanks + "0kW " (4) = 22. Each
            ' value sits at the right of a 5-column slot of blanks and digit.
            AddNode(TreeView1.Nodes("Load").Nodes("Load3PkW").Nodes, 0, Enum_NodeType.FullRow_Str, "78", "有功    0    0    0kW ")
            ' Icon: 3 blanks + "0" + 4 blanks + "0" + 4 blanks + "0kW " = 17 columns.
            AddNode(TreeView1.Nodes("Load").Nodes("Load3PkW").Nodes, 3, Enum_NodeType.FullRow_Icon, "79", "   0    0    0kW ")
            ' Key 80 is the last key of this reading. The next reading starts at 90, and no node
            ' uses keys 81 to 89.
            AddNode(TreeView1.Nodes("Load").Nodes("Load3PkW").Nodes, 0, Enum_NodeType.FullRow_Value, "80", "   0    0    0kW ")


            ' The total power full text carries both kW and percentage, and so does the half
            ' value. The half icon carries kW only.
            AddNode(TreeView1.Nodes("Load").Nodes, 0, Enum_NodeType.NoDragMove, "LoadTotalkW", "负载总有功功率")
            ' Width: "功率" (4) + 1 blank + "0.0kW" (5) + 9 blanks + "0% " (3) = 22. The kW value
            ' sits at the left and the percentage at the right edge.
            AddNode(TreeView1.Nodes("Load").Nodes("LoadTotalkW").Nodes, 0, Enum_NodeType.FullRow_Str, "90", "功率 0.0kW         0% ")
            ' Half text: "功率" (4) + 1 blank + "0.0kW" (5) + 1 blank = 11.
            AddNode(TreeView1.Nodes("Load").Nodes("LoadTotalkW").Nodes, 0, Enum_NodeType.HalfRow_Str, "91", "功率 0.0kW ")
            ' Half icon: 2 blanks + "0.0kW " = 8 columns.
            AddNode(TreeView1.Nodes("Load").Nodes("LoadTotalkW").Nodes, 3, Enum_NodeType.HalfRow_Icon, "92", "  0.0kW ")
            ' Half value: "0.0kW" (5) + 2 blanks + "0% " (3) = 10 columns, with no leading blank.
            AddNode(TreeView1.Nodes("Load").Nodes("LoadTotalkW").Nodes, 0, Enum_NodeType.HalfRow_Value, "93", "0.0kW  0% ")

            ' Keys 94 to 97 follow the four-form order.
            AddNode(TreeView1.Nodes("Load").Nodes, 0, Enum_NodeType.NoDragMove, "LoadTotalkvar", "负载总无功功率")
            ' Width: "功率" (4) + 11 blanks + "0.0kvar" (7) = 22. The four-letter unit leaves no
            ' room for a trailing blank.
            AddNode(TreeView1.Nodes("Load").Nodes("LoadTotalkvar").Nodes, 0, Enum_NodeType.FullRow_Str, "94", "功率           0.0kvar")
            ' Half text: "Q" (1) + 3 blanks + "0.0kvar" (7) = 11. The label is the letter Q in all
            ' three branches.
            AddNode(TreeView1.Nodes("Load").Nodes("LoadTotalkvar").Nodes, 0, Enum_NodeType.HalfRow_Str, "95", "Q   0.0kvar")
            ' Half icon: 1 blank + "0.0kvar" = 8 columns.
            AddNode(TreeView1.Nodes("Load").Nodes("LoadTotalkvar").Nodes, 3, Enum_NodeType.HalfRow_Icon, "96", " 0.0kvar")
            AddNode(TreeView1.Nodes("Load").Nodes("LoadTotalkvar").Nodes, 0, Enum_NodeType.HalfRow_Value, "97", " 0.0kvar")

            ' Keys 98 to 101 follow the four-form order.
            AddNode(TreeView1.Nodes("Load").Nodes, 0, Enum_NodeType.NoDragMove, "LoadTotalkVA", "负载总视在功率")
            ' Width: "功率" (4) + 11 blanks + "0.0kVA " (7) = 22. The unit is one letter shorter
            ' than kvar, so a trailing blank fits.
            AddNode(TreeView1.Nodes("Load").Nodes("LoadTotalkVA").Nodes, 0, Enum_NodeType.FullRow_Str, "98", "功率           0.0kVA ")
            ' Half text: "PS" (2) + 2 blanks + "0.0kVA " (7) = 11. The label is the same in all
            ' three branches.
            AddNode(TreeView1.Nodes("Load").Nodes("LoadTotalkVA").Nodes, 0, Enum_NodeType.HalfRow_Str, "99", "PS  0.0kVA ")
            ' Half icon: 1 blank + "0.0kVA " = 8 columns.
            AddNode(TreeView1.Nodes("Load").Nodes("LoadTotalkVA").Nodes, 3, Enum_NodeType.HalfRow_Icon, "100", " 0.0kVA ")
            AddNode(TreeView1.Nodes("Load").Nodes("LoadTotalkVA").Nodes, 0, Enum_NodeType.HalfRow_Value, "101", " 0.0kVA ")

            ' Power factor has no HalfRow_Icon, so its keys are 102, 103 and 105, with 104 unused.
            AddNode(TreeView1.Nodes("Load").Nodes, 0, Enum_NodeType.NoDragMove, "LoadAveragePF", "负载平均功率因数")
            ' Width: "PF" (2) + 12 blanks + "0.00" (4) + 4 blanks = 22. There is no unit after the
            ' value, so four trailing blanks make up the width.
            AddNode(TreeView1.Nodes("Load").Nodes("LoadAveragePF").Nodes, 0, Enum_NodeType.FullRow_Str, "102", "PF            0.00    ")
            ' Half text: "PF" (2) + 2 blanks + "0.00" (4) + 3 blanks = 11.
            AddNode(TreeView1.Nodes("Load").Nodes("LoadAveragePF").Nodes, 0, Enum_NodeType.HalfRow_Str, "103", "PF  0.00   ")
            ' Half value: 4 blanks + "0.00" + 3 blanks = 11 columns. It is the half text with "PF"
            ' replaced by blanks.
            AddNode(TreeView1.Nodes("Load").Nodes("LoadAveragePF").Nodes, 0, Enum_NodeType.HalfRow_Value, "105", "    0.00   ")


            ' The load percentage sample is 100%. The full text is 4 + 13 blanks + "100% " (5) =
            ' 22 columns.
            AddNode(TreeView1.Nodes("Load").Nodes, 0, Enum_NodeType.NoDragMove, "LoadPCT", "负载百分比")
            AddNode(TreeView1.Nodes("Load").Nodes("LoadPCT").Nodes, 0, Enum_NodeType.FullRow_Str, "106", "功率             100% ")
            ' Half text: "功率" (4) + 2 blanks + "100% " (5) = 11.
            AddNode(TreeView1.Nodes("Load").Nodes("LoadPCT").Nodes, 0, Enum_NodeType.HalfRow_Str, "107", "功率  100% ")
            ' Half icon: 1 blank + "100% " = 6 columns.
            AddNode(TreeView1.Nodes("Load").Nodes("LoadPCT").Nodes, 3, Enum_NodeType.HalfRow_Icon, "108", " 100% ")
            AddNode(TreeView1.Nodes("Load").Nodes("LoadPCT").Nodes, 0, Enum_NodeType.HalfRow_Value, "109", " 100% ")

            ' Energy has only full-row forms, with keys 110 to 112 and icon 4.
            AddNode(TreeView1.Nodes("Load").Nodes, 0, Enum_NodeType.NoDragMove, "LoadkWh", "累计电能")
            ' Width: "累计电能" (8) + 7 blanks + "0.0kWh " (7) = 22.
            AddNode(TreeView1.Nodes("Load").Nodes("LoadkWh").Nodes, 0, Enum_NodeType.FullRow_Str, "110", "累计电能       0.0kWh ")
            ' Icon: 11 blanks + "0.0kWh " (7) = 18 columns.
            AddNode(TreeView1.Nodes("Load").Nodes("LoadkWh").Nodes, 4, Enum_NodeType.FullRow_Icon, "111", "           0.0kWh ")
            ' Key 112 is the last load key. No node uses keys 113 to 115, and the date-time key
            ' 116 sits just above them.
            AddNode(TreeView1.Nodes("Load").Nodes("LoadkWh").Nodes, 0, Enum_NodeType.FullRow_Value, "112", "           0.0kWh ")

            ' Engine icons run from 6 to 11 by reading. The coolant and oil temperatures share 8,
            ' and the fuel and coolant levels share 9.
            AddNode(TreeView1.Nodes, 0, Enum_NodeType.NoDragMove, "Engine", "发动机")
            ' Engine speed has no half text, so key 121 is left unused and the keys run 120, 122,
            ' 123.
            AddNode(TreeView1.Nodes("Engine").Nodes, 0, Enum_NodeType.NoDragMove, "EngineSpeed", "发动机转速")
            ' Width: "发动机转速" (10) + 4 blanks + "1500RPM " (8) = 22.
            AddNode(TreeView1.Nodes("Engine").Nodes("EngineSpeed").Nodes, 0, Enum_NodeType.FullRow_Str, "120", "发动机转速    1500RPM ")
            ' The half icon "1500RPM " is 8 columns with no leading blank, because the four-digit
            ' sample fills the slot.
            AddNode(TreeView1.Nodes("Engine").Nodes("EngineSpeed").Nodes, 6, Enum_NodeType.HalfRow_Icon, "122", "1500RPM ")
            ' The value-only form equals the icon string.
            AddNode(TreeView1.Nodes("Engine").Nodes("EngineSpeed").Nodes, 0, Enum_NodeType.HalfRow_Value, "123", "1500RPM ")

            ' Oil pressure has two FullRow_Str forms. The second shows the same pressure as the
            ' first in other units: 500 kPa = 5.0 bar, and 500 / 6.895 ≈ 72.5 psi. Changing one
            ' sample value means changing the other to match.
            AddNode(TreeView1.Nodes("Engine").Nodes, 0, Enum_NodeType.NoDragMove, "OilPressure", "机油压力")
            ' Width: "机油压力" (8) + 7 blanks + "500kPa " (7) = 22.
            AddNode(TreeView1.Nodes("Engine").Nodes("OilPressure").Nodes, 0, Enum_NodeType.FullRow_Str, "124", "机油压力       500kPa ")
            ' The second full text takes key 125, the place a half text would take, so this
            ' reading's keys still run 124 to 127 with no gap.
            AddNode(TreeView1.Nodes("Engine").Nodes("OilPressure").Nodes, 0, Enum_NodeType.FullRow_Str, "125", "  72.5psi    5.0bar ")
            ' Half icon: 1 blank + "500kPa " = 8 columns, with second argument 7.
            AddNode(TreeView1.Nodes("Engine").Nodes("OilPressure").Nodes, 7, Enum_NodeType.HalfRow_Icon, "126", " 500kPa ")
            AddNode(TreeView1.Nodes("Engine").Nodes("OilPressure").Nodes, 0, Enum_NodeType.HalfRow_Value, "127", " 500kPa ")

            ' Coolant temperature has no half text, so key 129 is skipped and the keys run 128,
            ' 130, 131.
            AddNode(TreeView1.Nodes("Engine").Nodes, 0, Enum_NodeType.NoDragMove, "WaterTemperature", "冷却液温度")
            ' The ℃ sign counts as two columns: 5 glyphs (10) + 7 blanks + "40" (2) + ℃ (2) + 1
            ' blank = 22.
            AddNode(TreeView1.Nodes("Engine").Nodes("WaterTemperature").Nodes, 0, Enum_NodeType.FullRow_Str, "128", "冷却液温度       40℃ ")
            ' Half icon: 1 blank + "40" + "℃" (2) + 1 blank = 6 columns, with second argument 8.
            AddNode(TreeView1.Nodes("Engine").Nodes("WaterTemperature").Nodes, 8, Enum_NodeType.HalfRow_Icon, "130", " 40℃ ")
            ' The half value repeats the 6-column icon string.
            AddNode(TreeView1.Nodes("Engine").Nodes("WaterTemperature").Nodes, 0, Enum_NodeType.HalfRow_Value, "131", " 40℃ ")

            ' Oil temperature follows the same three-key pattern, 132, 134, 135, skipping 133.
            AddNode(TreeView1.Nodes("Engine").Nodes, 0, Enum_NodeType.NoDragMove, "OilTemperature", "机油温度")
            ' Width: "机油温度" (8) + 9 blanks + "40" (2) + "℃" (2) + 1 blank = 22.
            AddNode(TreeView1.Nodes("Engine").Nodes("OilTemperature").Nodes, 0, Enum_NodeType.FullRow_Str, "132", "机油温度         40℃ ")
            ' Second argument 8, the same number the coolant temperature icon at key 130 passes.
            AddNode(TreeView1.Nodes("Engine").Nodes("OilTemperature").Nodes, 8, Enum_NodeType.HalfRow_Icon, "134", " 40℃ ")
            AddNode(TreeView1.Nodes("Engine").Nodes("OilTemperature").Nodes, 0, Enum_NodeType.HalfRow_Value, "135", " 40℃ ")

            ' Fuel level and coolant level share icon 8's neighbour 9 and both use 80% samples of
            ' the same width.
            AddNode(TreeView1.Nodes("Engine").Nodes, 0, Enum_NodeType.NoDragMove, "FuelLevel", "燃油位")
            ' Width: "燃油位" (6) + 12 blanks + "80% " (4) = 22. The keys 136, 138, 139 skip 137.
            AddNode(TreeView1.Nodes("Engine").Nodes("FuelLevel").Nodes, 0, Enum_NodeType.FullRow_Str, "136", "燃油位            80% ")
            ' Half icon: 1 blank + "80% " = 5 columns.
            AddNode(TreeView1.Nodes("Engine").Nodes("FuelLevel").Nodes, 9, Enum_NodeType.HalfRow_Icon, "138", " 80% ")
            AddNode(TreeView1.Nodes("Engine").Nodes("FuelLevel").Nodes, 0, Enum_NodeType.HalfRow_Value, "139", " 80% ")

            ' Keys 140, 142, 143, with 141 unused because there is no half text.
            AddNode(TreeView1.Nodes("Engine").Nodes, 0, Enum_NodeType.NoDragMove, "CoolantLevel", "冷却液位")
            ' Width: "冷却液位" (8) + 10 blanks + "80% " (4) = 22.
            AddNode(TreeView1.Nodes("Engine").Nodes("CoolantLevel").Nodes, 0, Enum_NodeType.FullRow_Str, "140", "冷却液位          80% ")
            AddNode(TreeView1.Nodes("Engine").Nodes("CoolantLevel").Nodes, 9, Enum_NodeType.HalfRow_Icon, "142", " 80% ")
            AddNode(TreeView1.Nodes("Engine").Nodes("CoolantLevel").Nodes, 0, Enum_NodeType.HalfRow_Value, "143", " 80% ")

            ' Battery voltage offers all four forms, with keys 144 to 147 in form order.
            AddNode(TreeView1.Nodes("Engine").Nodes, 0, Enum_NodeType.NoDragMove, "PlantBattery", "电池电压")
            ' Width: "电池" (4) + 12 blanks + "27.6V " (6) = 22.
            AddNode(TreeView1.Nodes("Engine").Nodes("PlantBattery").Nodes, 0, Enum_NodeType.FullRow_Str, "144", "电池            27.6V ")
            ' Half text: "电池" (4) + 1 blank + "27.6V " (6) = 11.
            AddNode(TreeView1.Nodes("Engine").Nodes("PlantBattery").Nodes, 0, Enum_NodeType.HalfRow_Str, "145", "电池 27.6V ")
            ' Half icon: 1 blank + "27.6V " = 7 columns, with second argument 10.
            AddNode(TreeView1.Nodes("Engine").Nodes("PlantBattery").Nodes, 10, Enum_NodeType.HalfRow_Icon, "146", " 27.6V ")
            AddNode(TreeView1.Nodes("Engine").Nodes("PlantBattery").Nodes, 0, Enum_NodeType.HalfRow_Value, "147", " 27.6V ")

            ' Charger voltage has no HalfRow_Icon, so its keys are 148, 149 and 151, with 150
            ' unused. The half text has no blank before the value because the three glyphs already
            ' take 6 of the 11 columns.
            AddNode(TreeView1.Nodes("Engine").Nodes, 0, Enum_NodeType.NoDragMove, "ChargerVoltage", "充电机电压")
            ' Width: "充电机" (6) + 10 blanks + "27.6V " (6) = 22.
            AddNode(TreeView1.Nodes("Engine").Nodes("ChargerVoltage").Nodes, 0, Enum_NodeType.FullRow_Str, "148", "充电机          27.6V ")
            AddNode(TreeView1.Nodes("Engine").Nodes("ChargerVoltage").Nodes, 0, Enum_NodeType.HalfRow_Str, "149", "充电机27.6V")
            ' The half value keeps the 7-column string of the battery half value at key 147.
            AddNode(TreeView1.Nodes("Engine").Nodes("ChargerVoltage").Nodes, 0, Enum_NodeType.HalfRow_Value, "151", " 27.6V ")


            ' The start count offers only FullRow_Str: there is no icon, value-only or half-row
            ' form.
            AddNode(TreeView1.Nodes("Engine").Nodes, 0, Enum_NodeType.NoDragMove, "EngineRunCount", "累计开机次数")
            ' Width: "累计开机次数" (12) + 6 blanks + "100 " (4) = 22. Keys 153 and 154 are not used,
            ' and run time starts at 155.
            AddNode(TreeView1.Nodes("Engine").Nodes("EngineRunCount").Nodes, 0, Enum_NodeType.FullRow_Str, "152", "累计开机次数      100 ")

            ' Run time offers full text and full icon only. The sample hours take three digits, so
            ' the value part is 10 columns wide with its trailing blank.
            AddNode(TreeView1.Nodes("Engine").Nodes, 0, Enum_NodeType.NoDragMove, "EngineRunTime", "累计运行时间")
            ' Width: "累计运行" (8) + 4 blanks + "100:40:03 " (10) = 22. Key 157 is not used before
            ' the ECU keys start at 158.
            AddNode(TreeView1.Nodes("Engine").Nodes("EngineRunTime").Nodes, 0, Enum_NodeType.FullRow_Str, "155", "累计运行    100:40:03 ")
            ' Icon: 7 blanks + "100:40:03 " (10) = 17 columns, with second argument 11.
            AddNode(TreeView1.Nodes("Engine").Nodes("EngineRunTime").Nodes, 11, Enum_NodeType.FullRow_Icon, "156", "       100:40:03 ")


            ' From here to the end of the Engine group, each ECU reading offers only FullRow_Str
            ' and HalfRow_Value. Their keys sit three apart, for example 158 and 161, and the
            ' numbers between them are unused. The next reading starts four above the last, for
            ' example 162.
            AddNode(TreeView1.Nodes("Engine").Nodes, 0, Enum_NodeType.NoDragMove, "JOilTempECU", "机油温度(ECU)")
            ' Same label and 22-column text as the oil temperature at key 132. The header key and
            ' the keys 158 and 161 keep the two readings apart in the tree.
            AddNode(TreeView1.Nodes("Engine").Nodes("JOilTempECU").Nodes, 0, Enum_NodeType.FullRow_Str, "158", "机油温度         40℃ ")
            ' Key 161 is 158 + 3, and keys 159 and 160 are not used.
            AddNode(TreeView1.Nodes("Engine").Nodes("JOilTempECU").Nodes, 0, Enum_NodeType.HalfRow_Value, "161", " 40℃ ")

            AddNode(TreeView1.Nodes("Engine").Nodes, 0, Enum_NodeType.NoDragMove, "ROilTempECU", "燃油温度(ECU)")
            ' Width: "燃油温度" (8) + 9 blanks + "40" (2) + "℃" (2) + 1 blank = 22.
            AddNode(TreeView1.Nodes("Engine").Nodes("ROilTempECU").Nodes, 0, Enum_NodeType.FullRow_Str, "162", "燃油温度         40℃ ")
            ' 165 = 162 + 3, following the ECU spacing.
            AddNode(TreeView1.Nodes("Engine").Nodes("ROilTempECU").Nodes, 0, Enum_NodeType.HalfRow_Value, "165", " 40℃ ")

            AddNode(TreeView1.Nodes("Engine").Nodes, 0, Enum_NodeType.NoDragMove, "ROilPressureECU", "燃油压力(ECU)")
            ' Width: "燃油压力" (8) + 7 blanks + "500kPa " (7) = 22, laid out like the oil pressure
            ' row at key 124.
            AddNode(TreeView1.Nodes("Engine").Nodes("ROilPressureECU").Nodes, 0, Enum_NodeType.FullRow_Str, "166", "燃油压力       500kPa ")
            ' Same 8-column string as the oil pressure half value at key 127.
            AddNode(TreeView1.Nodes("Engine").Nodes("ROilPressureECU").Nodes, 0, Enum_NodeType.HalfRow_Value, "169", " 500kPa ")

            AddNode(TreeView1.Nodes("Engine").Nodes, 0, Enum_NodeType.NoDragMove, "InletTempECU", "进气口温度(ECU)")
            ' Width: "进气口温度" (10) + 7 blanks + "40℃ " (5) = 22.
            AddNode(TreeView1.Nodes("Engine").Nodes("InletTempECU").Nodes, 0, Enum_NodeType.FullRow_Str, "170", "进气口温度       40℃ ")
            AddNode(TreeView1.Nodes("Engine").Nodes("InletTempECU").Nodes, 0, Enum_NodeType.HalfRow_Value, "173", " 40℃ ")

            AddNode(TreeView1.Nodes("Engine").Nodes, 0, Enum_NodeType.NoDragMove, "ExhaustTempECU", "排气口温度(ECU)")
            ' Width: "排气口温度" (10) + 7 blanks + "40℃ " (5) = 22.
            AddNode(TreeView1.Nodes("Engine").Nodes("ExhaustTempECU").Nodes, 0, Enum_NodeType.FullRow_Str, "174", "排气口温度       40℃ ")
            AddNode(TreeView1.Nodes("Engine").Nodes("ExhaustTempECU").Nodes, 0, Enum_NodeType.HalfRow_Value, "177", " 40℃ ")


            AddNode(TreeView1.Nodes("Engine").Nodes, 0, Enum_NodeType.NoDragMove, "TurboPressureECU", "涡轮压力(ECU)")
            ' Width: "涡轮压力" (8) + 7 blanks + "500kPa " (7) = 22.
            AddNode(TreeView1.Nodes("Engine").Nodes("TurboPressureECU").Nodes, 0, Enum_NodeType.FullRow_Str, "178", "涡轮压力       500kPa ")
            AddNode(TreeView1.Nodes("Engine").Nodes("TurboPressureECU").Nodes, 0, Enum_NodeType.HalfRow_Value, "181", " 500kPa ")

            AddNode(TreeView1.Nodes("Engine").Nodes, 0, Enum_NodeType.NoDragMove, "CoolantPressureECU", "冷却液压力(ECU)")
            ' Width: "冷却液压力" (10) + 5 blanks + "500kPa " (7) = 22. The fifth glyph costs two
            ' blanks compared with the four-glyph pressure rows.
            AddNode(TreeView1.Nodes("Engine").Nodes("CoolantPressureECU").Nodes, 0, Enum_NodeType.FullRow_Str, "182", "冷却液压力     500kPa ")
            AddNode(TreeView1.Nodes("Engine").Nodes("CoolantPressureECU").Nodes, 0, Enum_NodeType.HalfRow_Value, "185", " 500kPa ")

            AddNode(TreeView1.Nodes("Engine").Nodes, 0, Enum_NodeType.NoDragMove, "CoolantLevelECU", "冷却液位(ECU)")
            ' Same text as the coolant level row at key 140. The header key and the keys 186 and
            ' 189 keep the two apart.
            AddNode(TreeView1.Nodes("Engine").Nodes("CoolantLevelECU").Nodes, 0, Enum_NodeType.FullRow_Str, "186", "冷却液位          80% ")
            AddNode(TreeView1.Nodes("Engine").Nodes("CoolantLevelECU").Nodes, 0, Enum_NodeType.HalfRow_Value, "189", " 80% ")


            AddNode(TreeView1.Nodes("Engine").Nodes, 0, Enum_NodeType.NoDragMove, "FuelConsumptionECU", "燃油消耗(ECU)")
            ' Width: "燃油消耗" (8) + 8 blanks + "10L/h " (6) = 22.
            AddNode(TreeView1.Nodes("Engine").Nodes("FuelConsumptionECU").Nodes, 0, Enum_NodeType.FullRow_Str, "190", "燃油消耗        10L/h ")
            ' Half value: 1 blank + "10L/h " = 7 columns.
            AddNode(TreeView1.Nodes("Engine").Nodes("FuelConsumptionECU").Nodes, 0, Enum_NodeType.HalfRow_Value, "193", " 10L/h ")


            AddNode(TreeView1.Nodes("Engine").Nodes, 0, Enum_NodeType.NoDragMove, "TotalFuelConsumptionECU", "累计燃油消耗(ECU)")
            ' Width: "累计燃油消耗" (12) + 4 blanks + "1000L " (6) = 22. Key 197 below is the highest
            ' key in the Engine group.
            AddNode(TreeView1.Nodes("Engine").Nodes("TotalFuelConsumptionECU").Nodes, 0, Enum_NodeType.FullRow_Str, "194", "累计燃油消耗    1000L ")
            ' Half value: 1 blank + "1000L " = 7 columns.
            AddNode(TreeView1.Nodes("Engine").Nodes("TotalFuelConsumptionECU").Nodes, 0, Enum_NodeType.HalfRow_Value, "197", " 1000L ")

            ' Maintenance time and date have their own icon numbers, 5 and 12.
            AddNode(TreeView1.Nodes, 0, Enum_NodeType.NoDragMove, "Maintenance", "维护")
            ' The maintenance time keys 117 to 119 sit between the date-time key 116 and the
            ' engine speed key 120. The maintenance date keys 206 to 208 come after the last
            ' engine key 197, so key numbers do not follow group order.
            AddNode(TreeView1.Nodes("Maintenance").Nodes, 0, Enum_NodeType.NoDragMove, "MaintenanceTime", "维护时间")
            ' Width: "维护时间" (8) + 7 blanks + "200:00 " (7) = 22.
            AddNode(TreeView1.Nodes("Maintenance").Nodes("MaintenanceTime").Nodes, 0, Enum_NodeType.FullRow_Str, "117", "维护时间       200:00 ")
            ' Icon: 9 blanks + "200:00 " (7) = 16 columns, with second argument 5.
            AddNode(TreeView1.Nodes("Maintenance").Nodes("MaintenanceTime").Nodes, 5, Enum_NodeType.FullRow_Icon, "118", "         200:00 ")
            AddNode(TreeView1.Nodes("Maintenance").Nodes("MaintenanceTime").Nodes, 0, Enum_NodeType.FullRow_Value, "119", "         200:00 ")

            AddNode(TreeView1.Nodes("Maintenance").Nodes, 0, Enum_NodeType.NoDragMove, "MaintenanceDate", "维护日期")
            ' Width: "维护日期" (8) + 3 blanks + the 10-character date + 1 blank = 22. No node here
            ' uses keys 198 to 205.
            AddNode(TreeView1.Nodes("Maintenance").Nodes("MaintenanceDate").Nodes, 0, Enum_NodeType.FullRow_Str, "206", "维护日期   2017-03-16 ")
            ' Icon: 7 blanks + date (10) + 1 blank = 18 columns, with second argument 12.
            AddNode(TreeView1.Nodes("Maintenance").Nodes("MaintenanceDate").Nodes, 12, Enum_NodeType.FullRow_Icon, "207", "       2017-03-16 ")
            ' Key 208 is the highest reading key. The page keys 254 and 255 are the only numeric
            ' keys above it.
            AddNode(TreeView1.Nodes("Maintenance").Nodes("MaintenanceDate").Nodes, 0, Enum_NodeType.FullRow_Value, "208", "       2017-03-16 ")

        ElseIf Common.Language = Common._Language.Traditional Then

            ' Same keys, types, parents and second arguments as the Chinese branch, entry for
            ' entry. Only the labels differ, and they keep the 22- and 11-column sample widths.
            AddNode(TreeView1.Nodes, 0, Enum_NodeType.StatusRow, "1", "狀態行")
            ' The alarm page keeps key 255 here as in the other branches, so root keys do not
            ' depend on the language.
            AddNode(TreeView1.Nodes, 0, Enum_NodeType.FullPage_Alarm, "255", "報警頁")
            ' Root captions are not samples. This one is five glyphs long and follows no width
            ' rule.
            AddNode(TreeView1.Nodes, 0, Enum_NodeType.FullPage_UserPage, "254", "用戶信息頁")
            ' The DateTime header is added before the next line looks it up, as the Nodes indexer
            ' requires.
            AddNode(TreeView1.Nodes, 0, Enum_NodeType.NoDragMove, "DateTime", "日期時間")
            ' The date-time sample is the same string in all three branches. It is 22 columns with
            ' no label: 10 + 1 + 1 + 1 + 8 + 1.
            AddNode(TreeView1.Nodes("DateTime").Nodes, 0, Enum_NodeType.FullRow_Value, "116", "2016-09-27 2 14:46:53 ")

            ' Keys here must match the Chinese branch exactly, because the child lookups below go
            ' by key, not by label.
            AddNode(TreeView1.Nodes, 0, Enum_NodeType.NoDragMove, "Gen", "發電")
            ' Traditional glyphs still count two columns each. So "發電" takes the same 4 columns as
            ' the Simplified label, and the samples below keep their spacing.
            AddNode(TreeView1.Nodes("Gen").Nodes, 0, Enum_NodeType.NoDragMove, "Gen3PPVolt", "發電三相相電壓")
            ' Width: "發電" (4) + "(L-N)" (5) + "220 220 220V " (13) = 22.
            AddNode(TreeView1.Nodes("Gen").Nodes("Gen3PPVolt").Nodes, 0, Enum_NodeType.FullRow_Str, "2", "發電(L-N)220 220 220V ")
            AddNode(TreeView1.Nodes("Gen").Nodes("Gen3PPVolt").Nodes, 1, Enum_NodeType.FullRow_Icon, "3", "(L-N)220 220 220V ")
            AddNode(TreeView1.Nodes("Gen").Nodes("Gen3PPVolt").Nodes, 0, Enum_NodeType.FullRow_Value, "4", "     220 220 220V ")

            ' Header labels are tree captions, not samples, so their glyph count sets no column
            ' width.
            AddNode(TreeView1.Nodes("Gen").Nodes, 0, Enum_NodeType.NoDragMove, "Gen2P3LVolt", "發電二相三綫電壓")
            ' Width: "發電" (4) + 5 blanks + "110 110 220V " (13) = 22.
            AddNode(TreeView1.Nodes("Gen").Nodes("Gen2P3LVolt").Nodes, 0, Enum_NodeType.FullRow_Str, "5", "發電     110 110 220V ")
            AddNode(TreeView1.Nodes("Gen").Nodes("Gen2P3LVolt").Nodes, 1, Enum_NodeType.FullRow_Icon, "6", "     110 110 220V ")
            AddNode(TreeView1.Nodes("Gen").Nodes("Gen2P3LVolt").Nodes, 0, Enum_NodeType.FullRow_Value, "7", "     110 110 220V ")


            AddNode(TreeView1.Nodes("Gen").Nodes, 0, Enum_NodeType.NoDragMove, "Gen3PLVolt", "發電三相綫電壓")
            ' Width: "發電" (4) + "(L-L)" (5) + "380 380 380V " (13) = 22.
            AddNode(TreeView1.Nodes("Gen").Nodes("Gen3PLVolt").Nodes, 0, Enum_NodeType.FullRow_Str, "8", "發電(L-L)380 380 380V ")
            AddNode(TreeView1.Nodes("Gen").Nodes("Gen3PLVolt").Nodes, 1, Enum_NodeType.FullRow_Icon, "9", "(L-L)380 380 380V ")
            AddNode(TreeView1.Nodes("Gen").Nodes("Gen3PLVolt").Nodes, 0, Enum_NodeType.FullRow_Value, "10", "     380 380 380V ")

            AddNode(TreeView1.Nodes("Gen").Nodes, 0, Enum_NodeType.NoDragMove, "GenAPVolt", "發電A相電壓")
            ' Width: "發電" (4) + "(L1-N)" (6) + 7 blanks + "220V " (5) = 22.
            AddNode(TreeView1.Nodes("Gen").Nodes("GenAPVolt").Nodes, 0, Enum_NodeType.FullRow_Str, "11", "發電(L1-N)       220V ")
            AddNode(TreeView1.Nodes("Gen").Nodes("GenAPVolt").Nodes, 0, Enum_NodeType.HalfRow_Str, "12", "發電  220V ")
            ' The 7-column half icon matches key 13 in the Chinese branch.
            AddNode(TreeView1.Nodes("Gen").Nodes("GenAPVolt").Nodes, 1, Enum_NodeType.HalfRow_Icon, "13", "  220V ")
            AddNode(TreeView1.Nodes("Gen").Nodes("GenAPVolt").Nodes, 0, Enum_NodeType.HalfRow_Value, "14", "  220V ")

            AddNode(TreeView1.Nodes("Gen").Nodes, 0, Enum_NodeType.NoDragMove, "GenAveragePVolt", "發電平均相電壓")
            ' Width: "發電" (4) + "(LN AVG)" (8) + 5 blanks + "220V " (5) = 22.
            AddNode(TreeView1.Nodes("Gen").Nodes("GenAveragePVolt").Nodes, 0, Enum_NodeType.FullRow_Str, "15", "發電(LN AVG)     220V ")
            AddNode(TreeView1.Nodes("Gen").Nodes("GenAveragePVolt").Nodes, 0, Enum_NodeType.HalfRow_Str, "16", "發電  220V ")
            ' The 8-column half icon matches its counterpart in the Chinese branch.
            AddNode(TreeView1.Nodes("Gen").Nodes("GenAveragePVolt").Nodes, 1, Enum_NodeType.HalfRow_Icon, "17", "   220V ")
            AddNode(TreeView1.Nodes("Gen").Nodes("GenAveragePVolt").Nodes, 0, Enum_NodeType.HalfRow_Value, "18", "   220V ")

            AddNode(TreeView1.Nodes("Gen").Nodes, 0, Enum_NodeType.NoDragMove, "GenAverageLVolt", "發電平均綫電壓")
            AddNode(TreeView1.Nodes("Gen").Nodes("GenAverageLVolt").Nodes, 0, Enum_NodeType.FullRow_Str, "19", "發電(LL AVG)     380V ")
            AddNode(TreeView1.Nodes("Gen").Nodes("GenAverageLVolt").Nodes, 0, Enum_NodeType.HalfRow_Str, "20", "發電  380V ")
            AddNode(TreeView1.Nodes("Gen").Nodes("GenAverageLVolt").Nodes, 1, Enum_NodeType.HalfRow_Icon, "21", "   380V ")
            AddNode(TreeView1.Nodes("Gen").Nodes("GenAverageLVolt").Nodes, 0, Enum_NodeType.HalfRow_Value, "22", "   380V ")

            ' As in the other branches, frequency skips key 24 and offers no half text.
            AddNode(TreeView1.Nodes("Gen").Nodes, 0, Enum_NodeType.NoDragMove, "GenFrequency", "發電頻率")
            ' Width: "發電頻率" (8) + ":" + 2 blanks + "50.0Hz" (6) + 5 blanks = 22.
            AddNode(TreeView1.Nodes("Gen").Nodes("GenFrequency").Nodes, 0, Enum_NodeType.FullRow_Str, "23", "發電頻率:  50.0Hz     ")
            AddNode(TreeView1.Nodes("Gen").Nodes("GenFrequency").Nodes, 1, Enum_NodeType.HalfRow_Icon, "25", " 50.0Hz ")
            AddNode(TreeView1.Nodes("Gen").Nodes("GenFrequency").Nodes, 0, Enum_NodeType.HalfRow_Value, "26", " 50.0Hz ")

            AddNode(TreeView1.Nodes("Gen").Nodes, 0, Enum_NodeType.NoDragMove, "GenPhase", "發電相序")
            ' The phase texts carry no generator or mains word, so they match the other branches'
            ' strings apart from the label glyphs.
            AddNode(TreeView1.Nodes("Gen").Nodes("GenPhase").Nodes, 0, Enum_NodeType.FullRow_Str, "27", "相序     0°120°240°")
            AddNode(TreeView1.Nodes("Gen").Nodes("GenPhase").Nodes, 1, Enum_NodeType.FullRow_Icon, "28", "   0°120°240°")
            AddNode(TreeView1.Nodes("Gen").Nodes("GenPhase").Nodes, 0, Enum_NodeType.FullRow_Value, "29", "   0°120°240°")

            ' Mains keys again run from 33 to 60, each the generator key plus 31.
            AddNode(TreeView1.Nodes, 0, Enum_NodeType.NoDragMove, "Mains", "市電")
            AddNode(TreeView1.Nodes("Mains").Nodes, 0, Enum_NodeType.NoDragMove, "Mains3PPVolt", "市電三相相電壓")
            ' Width: "市電" (4) + "(L-N)" (5) + 13 = 22.
            AddNode(TreeView1.Nodes("Mains").Nodes("Mains3PPVolt").Nodes, 0, Enum_NodeType.FullRow_Str, "33", "市電(L-N)220 220 220V ")
            AddNode(TreeView1.Nodes("Mains").Nodes("Mains3PPVolt").Nodes, 2, Enum_NodeType.FullRow_Icon, "34", "(L-N)220 220 220V ")
            AddNode(TreeView1.Nodes("Mains").Nodes("Mains3PPVolt").Nodes, 0, Enum_NodeType.FullRow_Value, "35", "     220 220 220V ")

            AddNode(TreeView1.Nodes("Mains").Nodes, 0, Enum_NodeType.NoDragMove, "Mains2P3LVolt", "市電二相三綫電壓")
            AddNode(TreeView1.Nodes("Mains").Nodes("Mains2P3LVolt").Nodes, 0, Enum_NodeType.FullRow_Str, "36", "市電     110 110 220V ")
            AddNode(TreeView1.Nodes("Mains").Nodes("Mains2P3LVolt").Nodes, 2, Enum_NodeType.FullRow_Icon, "37", "     110 110 220V ")
            AddNode(TreeView1.Nodes("Mains").Nodes("Mains2P3LVolt").Nodes, 0, Enum_NodeType.FullRow_Value, "38", "     110 110 220V ")


            AddNode(TreeView1.Nodes("Mains").Nodes, 0, Enum_NodeType.NoDragMove, "Mains3PLVolt", "市電三相綫電壓")
            AddNode(TreeView1.Nodes("Mains").Nodes("Mains3PLVolt").Nodes, 0, Enum_NodeType.FullRow_Str, "39", "市電(L-L)380 380 380V ")
            AddNode(TreeView1.Nodes("Mains").Nodes("Mains3PLVolt").Nodes, 2, Enum_NodeType.FullRow_Icon, "40", "(L-L)380 380 380V ")
            AddNode(TreeView1.Nodes("Mains").Nodes("Mains3PLVolt").Nodes, 0, Enum_NodeType.FullRow_Value, "41", "     380 380 380V ")

            AddNode(TreeView1.Nodes("Mains").Nodes, 0, Enum_NodeType.NoDragMove, "MainsAPVolt", "市電A相電壓")
            ' Width: "市電" (4) + "(L1-N)" (6) + 7 blanks + 5 = 22.
            AddNode(TreeView1.Nodes("Mains").Nodes("MainsAPVolt").Nodes, 0, Enum_NodeType.FullRow_Str, "42", "市電(L1-N)       220V ")
            AddNode(TreeView1.Nodes("Mains").Nodes("MainsAPVolt").Nodes, 0, Enum_NodeType.HalfRow_Str, "43", "市電  220V ")
            ' This half icon has three blanks and 8 columns, as key 44 does in the Chinese branch.
            AddNode(TreeView1.Nodes("Mains").Nodes("MainsAPVolt").Nodes, 2, Enum_NodeType.HalfRow_Icon, "44", "   220V ")
            AddNode(TreeView1.Nodes("Mains").Nodes("MainsAPVolt").Nodes, 0, Enum_NodeType.HalfRow_Value, "45", "   220V ")

            AddNode(TreeView1.Nodes("Mains").Nodes, 0, Enum_NodeType.NoDragMove, "MainsAveragePVolt", "市電平均相電壓")
            AddNode(TreeView1.Nodes("Mains").Nodes("MainsAveragePVolt").Nodes, 0, Enum_NodeType.FullRow_Str, "46", "市電(LN AVG)     220V ")
            AddNode(TreeView1.Nodes("Mains").Nodes("MainsAveragePVolt").Nodes, 0, Enum_NodeType.HalfRow_Str, "47", "市電  220V ")
            AddNode(TreeView1.Nodes("Mains").Nodes("MainsAveragePVolt").Nodes, 2, Enum_NodeType.HalfRow_Icon, "48", "   220V ")
            AddNode(TreeView1.Nodes("Mains").Nodes("MainsAveragePVolt").Nodes, 0, Enum_NodeType.HalfRow_Value, "49", "   220V ")

            AddNode(TreeView1.Nodes("Mains").Nodes, 0, Enum_NodeType.NoDragMove, "MainsAverageLVolt", "市電平均綫電壓")
            AddNode(TreeView1.Nodes("Mains").Nodes("MainsAverageLVolt").Nodes, 0, Enum_NodeType.FullRow_Str, "50", "市電(LL AVG)     380V ")
            AddNode(TreeView1.Nodes("Mains").Nodes("MainsAverageLVolt").Nodes, 0, Enum_NodeType.HalfRow_Str, "51", "市電  380V ")
            AddNode(TreeView1.Nodes("Mains").Nodes("MainsAverageLVolt").Nodes, 2, Enum_NodeType.HalfRow_Icon, "52", "   380V ")
            AddNode(TreeView1.Nodes("Mains").Nodes("MainsAverageLVolt").Nodes, 0, Enum_NodeType.HalfRow_Value, "53", "   380V ")

            AddNode(TreeView1.Nodes("Mains").Nodes, 0, Enum_NodeType.NoDragMove, "MainsFrequency", "市電頻率")
            ' Width: "市電頻率" (8) + ":" + 2 blanks + 6 + 5 blanks = 22.
            AddNode(TreeView1.Nodes("Mains").Nodes("MainsFrequency").Nodes, 0, Enum_NodeType.FullRow_Str, "54", "市電頻率:  50.0Hz     ")
            AddNode(TreeView1.Nodes("Mains").Nodes("MainsFrequency").Nodes, 2, Enum_NodeType.HalfRow_Icon, "56", " 50.0Hz ")
            AddNode(TreeView1.Nodes("Mains").Nodes("MainsFrequency").Nodes, 0, Enum_NodeType.HalfRow_Value, "57", " 50.0Hz ")

            AddNode(TreeView1.Nodes("Mains").Nodes, 0, Enum_NodeType.NoDragMove, "MainsPhase", "市電相序")
            AddNode(TreeView1.Nodes("Mains").Nodes("MainsPhase").Nodes, 0, Enum_NodeType.FullRow_Str, "58", "相序     0°120°240°")
            AddNode(TreeView1.Nodes("Mains").Nodes("MainsPhase").Nodes, 2, Enum_NodeType.FullRow_Icon, "59", "   0°120°240°")
            AddNode(TreeView1.Nodes("Mains").Nodes("MainsPhase").Nodes, 0, Enum_NodeType.FullRow_Value, "60", "   0°120°240°")

            ' Load icons pass 3 here too, and the energy icon below passes 4.
            AddNode(TreeView1.Nodes, 0, Enum_NodeType.NoDragMove, "Load", "負載")
            AddNode(TreeView1.Nodes("Load").Nodes, 0, Enum_NodeType.NoDragMove, "Load3PCurrent", "負載三相電流")
            ' Width: "電流" (4) + 2 blanks + "0.0  0.0  0.0 A " (16) = 22.
            AddNode(TreeView1.Nodes("Load").Nodes("Load3PCurrent").Nodes, 0, Enum_NodeType.FullRow_Str, "64", "電流  0.0  0.0  0.0 A ")
            AddNode(TreeView1.Nodes("Load").Nodes("Load3PCurrent").Nodes, 3, Enum_NodeType.FullRow_Icon, "65", " 0.0  0.0  0.0 A ")
            AddNode(TreeView1.Nodes("Load").Nodes("Load3PCurrent").Nodes, 0, Enum_NodeType.FullRow_Value, "66", " 0.0  0.0  0.0 A ")

            ' This reading uses the same three-value sample as key 64, as in the Chinese branch.
            AddNode(TreeView1.Nodes("Load").Nodes, 0, Enum_NodeType.NoDragMove, "Load2PCurrent", "負載二相三綫電流")
            AddNode(TreeView1.Nodes("Load").Nodes("Load2PCurrent").Nodes, 0, Enum_NodeType.FullRow_Str, "67", "電流  0.0  0.0  0.0 A ")
            AddNode(TreeView1.Nodes("Load").Nodes("Load2PCurrent").Nodes, 3, Enum_NodeType.FullRow_Icon, "68", " 0.0  0.0  0.0 A ")
            AddNode(TreeView1.Nodes("Load").Nodes("Load2PCurrent").Nodes, 0, Enum_NodeType.FullRow_Value, "69", " 0.0  0.0  0.0 A ")

            AddNode(TreeView1.Nodes("Load").Nodes, 0, Enum_NodeType.NoDragMove, "LoadMaxCurrent", "負載最大電流")
            ' Width: "電流" (4) + "(MAX)" (5) + 7 blanks + "0.0 A " (6) = 22.
            AddNode(TreeView1.Nodes("Load").Nodes("LoadMaxCurrent").Nodes, 0, Enum_NodeType.FullRow_Str, "70", "電流(MAX)       0.0 A ")
            AddNode(TreeView1.Nodes("Load").Nodes("LoadMaxCurrent").Nodes, 0, Enum_NodeType.HalfRow_Str, "71", "電流 0.0 A ")
            AddNode(TreeView1.Nodes("Load").Nodes("LoadMaxCurrent").Nodes, 3, Enum_NodeType.HalfRow_Icon, "72", "  0.0 A ")
            AddNode(TreeView1.Nodes("Load").Nodes("LoadMaxCurrent").Nodes, 0, Enum_NodeType.HalfRow_Value, "73", "  0.0 A ")

            AddNode(TreeView1.Nodes("Load").Nodes, 0, Enum_NodeType.NoDragMove, "LoadAPCurrent", "負載A相電流")
            ' Width: "電流" (4) + "(L1)" (4) + 8 blanks + "0.0 A " (6) = 22.
            AddNode(TreeView1.Nodes("Load").Nodes("LoadAPCurrent").Nodes, 0, Enum_NodeType.FullRow_Str, "74", "電流(L1)        0.0 A ")
            AddNode(TreeView1.Nodes("Load").Nodes("LoadAPCurrent").Nodes, 0, Enum_NodeType.HalfRow_Str, "75", "電流 0.0 A ")
            AddNode(TreeView1.Nodes("Load").Nodes("LoadAPCurrent").Nodes, 3, Enum_NodeType.HalfRow_Icon, "76", " 0.0 A ")
            AddNode(TreeView1.Nodes("Load").Nodes("LoadAPCurrent").Nodes, 0, Enum_NodeType.HalfRow_Value, "77", " 0.0 A ")

            AddNode(TreeView1.Nodes("Load").Nodes, 0, Enum_NodeType.NoDragMove, "Load3PkW", "負載三相有功功率")
            AddNode(TreeView1.Nodes("Load").Nodes("Load3PkW").Nodes, 0, Enum_NodeType.FullRow_Str, "78", "有功    0    0    0kW ")
            AddNode(TreeView1.Nodes("Load").Nodes("Load3PkW").Nodes, 3, Enum_NodeType.FullRow_Icon, "79", "   0    0    0kW ")
            AddNode(TreeView1.Nodes("Load").Nodes("Load3PkW").Nodes, 0, Enum_NodeType.FullRow_Value, "80", "   0    0    0kW ")


            ' Keys 90 to 93 follow the unused range 81 to 89, as in the Chinese branch.
            AddNode(TreeView1.Nodes("Load").Nodes, 0, Enum_NodeType.NoDragMove, "LoadTotalkW", "負載總有功功率")
            AddNode(TreeView1.Nodes("Load").Nodes("LoadTotalkW").Nodes, 0, Enum_NodeType.FullRow_Str, "90", "功率 0.0kW         0% ")
            AddNode(TreeView1.Nodes("Load").Nodes("LoadTotalkW").Nodes, 0, Enum_NodeType.HalfRow_Str, "91", "功率 0.0kW ")
            AddNode(TreeView1.Nodes("Load").Nodes("LoadTotalkW").Nodes, 3, Enum_NodeType.HalfRow_Icon, "92", "  0.0kW ")
            ' The 10-column half value has no leading blank, as in the other branches.
            AddNode(TreeView1.Nodes("Load").Nodes("LoadTotalkW").Nodes, 0, Enum_NodeType.HalfRow_Value, "93", "0.0kW  0% ")

            AddNode(TreeView1.Nodes("Load").Nodes, 0, Enum_NodeType.NoDragMove, "LoadTotalkvar", "負載總無功功率")
            AddNode(TreeView1.Nodes("Load").Nodes("LoadTotalkvar").Nodes, 0, Enum_NodeType.FullRow_Str, "94", "功率           0.0kvar")
            ' The Q label is the same in every language.
            AddNode(TreeView1.Nodes("Load").Nodes("LoadTotalkvar").Nodes, 0, Enum_NodeType.HalfRow_Str, "95", "Q   0.0kvar")
            AddNode(TreeView1.Nodes("Load").Nodes("LoadTotalkvar").Nodes, 3, Enum_NodeType.HalfRow_Icon, "96", " 0.0kvar")
            AddNode(TreeView1.Nodes("Load").Nodes("LoadTotalkvar").Nodes, 0, Enum_NodeType.HalfRow_Value, "97", " 0.0kvar")

            AddNode(TreeView1.Nodes("Load").Nodes, 0, Enum_NodeType.NoDragMove, "LoadTotalkVA", "負載總視在功率")
            AddNode(TreeView1.Nodes("Load").Nodes("LoadTotalkVA").Nodes, 0, Enum_NodeType.FullRow_Str, "98", "功率           0.0kVA ")
            AddNode(TreeView1.Nodes("Load").Nodes("LoadTotalkVA").Nodes, 0, Enum_NodeType.HalfRow_Str, "99", "PS  0.0kVA ")
            AddNode(TreeView1.Nodes("Load").Nodes("LoadTotalkVA").Nodes, 3, Enum_NodeType.HalfRow_Icon, "100", " 0.0kVA ")
            AddNode(TreeView1.Nodes("Load").Nodes("LoadTotalkVA").Nodes, 0, Enum_NodeType.HalfRow_Value, "101", " 0.0kVA ")

            AddNode(TreeView1.Nodes("Load").Nodes, 0, Enum_NodeType.NoDragMove, "LoadAveragePF", "負載平均功率因數")
            ' The PF texts contain no glyphs, so all three branches use identical strings.
            AddNode(TreeView1.Nodes("Load").Nodes("LoadAveragePF").Nodes, 0, Enum_NodeType.FullRow_Str, "102", "PF            0.00    ")
            AddNode(TreeView1.Nodes("Load").Nodes("LoadAveragePF").Nodes, 0, Enum_NodeType.HalfRow_Str, "103", "PF  0.00   ")
            AddNode(TreeView1.Nodes("Load").Nodes("LoadAveragePF").Nodes, 0, Enum_NodeType.HalfRow_Value, "105", "    0.00   ")


            AddNode(TreeView1.Nodes("Load").Nodes, 0, Enum_NodeType.NoDragMove, "LoadPCT", "負載百分比")
            AddNode(TreeView1.Nodes("Load").Nodes("LoadPCT").Nodes, 0, Enum_NodeType.FullRow_Str, "106", "功率             100% ")
            AddNode(TreeView1.Nodes("Load").Nodes("LoadPCT").Nodes, 0, Enum_NodeType.HalfRow_Str, "107", "功率  100% ")
            AddNode(TreeView1.Nodes("Load").Nodes("LoadPCT").Nodes, 3, Enum_NodeType.HalfRow_Icon, "108", " 100% ")
            AddNode(TreeView1.Nodes("Load").Nodes("LoadPCT").Nodes, 0, Enum_NodeType.HalfRow_Value, "109", " 100% ")

            AddNode(TreeView1.Nodes("Load").Nodes, 0, Enum_NodeType.NoDragMove, "LoadkWh", "累計電能")
            ' Width: "累計電能" (8) + 7 blanks + "0.0kWh " (7) = 22.
            AddNode(TreeView1.Nodes("Load").Nodes("LoadkWh").Nodes, 0, Enum_NodeType.FullRow_Str, "110", "累計電能       0.0kWh ")
            AddNode(TreeView1.Nodes("Load").Nodes("LoadkWh").Nodes, 4, Enum_NodeType.FullRow_Icon, "111", "           0.0kWh ")
            AddNode(TreeView1.Nodes("Load").Nodes("LoadkWh").Nodes, 0, Enum_NodeType.FullRow_Value, "112", "           0.0kWh ")

            AddNode(TreeView1.Nodes, 0, Enum_NodeType.NoDragMove, "Engine", "發動機")
            AddNode(TreeView1.Nodes("Engine").Nodes, 0, Enum_NodeType.NoDragMove, "EngineSpeed", "發動機轉速")
            ' Width: "發動機轉速" (10) + 4 blanks + "1500RPM " (8) = 22.
            AddNode(TreeView1.Nodes("Engine").Nodes("EngineSpeed").Nodes, 0, Enum_NodeType.FullRow_Str, "120", "發動機轉速    1500RPM ")
            AddNode(TreeView1.Nodes("Engine").Nodes("EngineSpeed").Nodes, 6, Enum_NodeType.HalfRow_Icon, "122", "1500RPM ")
            AddNode(TreeView1.Nodes("Engine").Nodes("EngineSpeed").Nodes, 0, Enum_NodeType.HalfRow_Value, "123", "1500RPM ")

            AddNode(TreeView1.Nodes("Engine").Nodes, 0, Enum_NodeType.NoDragMove, "OilPressure", "機油壓力")
            ' Width: "機油壓力" (8) + 7 blanks + "500kPa " (7) = 22.
            AddNode(TreeView1.Nodes("Engine").Nodes("OilPressure").Nodes, 0, Enum_NodeType.FullRow_Str, "124", "機油壓力       500kPa ")
            ' The second full text shows the first pressure in bar and psi, the same as in the
            ' other branches.
            AddNode(TreeView1.Nodes("Engine").Nodes("OilPressure").Nodes, 0, Enum_NodeType.FullRow_Str, "125", "  72.5psi    5.0bar ")
            AddNode(TreeView1.Nodes("Engine").Nodes("OilPressure").Nodes, 7, Enum_NodeType.HalfRow_Icon, "126", " 500kPa ")
            AddNode(TreeView1.Nodes("Engine").Nodes("OilPressure").Nodes, 0, Enum_NodeType.HalfRow_Value, "127", " 500kPa ")

            AddNode(TreeView1.Nodes("Engine").Nodes, 0, Enum_NodeType.NoDragMove, "WaterTemperature", "冷却液溫度")
            ' Width: "冷却液溫度" (10) + 7 blanks + "40" (2) + "℃" (2) + 1 blank = 22.
            AddNode(TreeView1.Nodes("Engine").Nodes("WaterTemperature").Nodes, 0, Enum_NodeType.FullRow_Str, "128", "冷却液溫度       40℃ ")
            AddNode(TreeView1.Nodes("Engine").Nodes("WaterTemperature").Nodes, 8, Enum_NodeType.HalfRow_Icon, "130", " 40℃ ")
            AddNode(TreeView1.Nodes("Engine").Nodes("WaterTemperature").Nodes, 0, Enum_NodeType.HalfRow_Value, "131", " 40℃ ")

            AddNode(TreeView1.Nodes("Engine").Nodes, 0, Enum_NodeType.NoDragMove, "OilTemperature", "機油溫度")
            ' Width: "機油溫度" (8) + 9 blanks + "40℃ " (5) = 22.
            AddNode(TreeView1.Nodes("Engine").Nodes("OilTemperature").Nodes, 0, Enum_NodeType.FullRow_Str, "132", "機油溫度         40℃ ")
            AddNode(TreeView1.Nodes("Engine").Nodes("OilTemperature").Nodes, 8, Enum_NodeType.HalfRow_Icon, "134", " 40℃ ")
            AddNode(TreeView1.Nodes("Engine").Nodes("OilTemperature").Nodes, 0, Enum_NodeType.HalfRow_Value, "135", " 40℃ ")

            AddNode(TreeView1.Nodes("Engine").Nodes, 0, Enum_NodeType.NoDragMove, "FuelLevel", "燃油位")
            AddNode(TreeView1.Nodes("Engine").Nodes("FuelLevel").Nodes, 0, Enum_NodeType.FullRow_Str, "136", "燃油位            80% ")
            AddNode(TreeView1.Nodes("Engine").Nodes("FuelLevel").Nodes, 9, Enum_NodeType.HalfRow_Icon, "138", " 80% ")
            AddNode(TreeView1.Nodes("Engine").Nodes("FuelLevel").Nodes, 0, Enum_NodeType.HalfRow_Value, "139", " 80% ")

            AddNode(TreeView1.Nodes("Engine").Nodes, 0, Enum_NodeType.NoDragMove, "CoolantLevel", "冷却液位")
            AddNode(TreeView1.Nodes("Engine").Nodes("CoolantLevel").Nodes, 0, Enum_NodeType.FullRow_Str, "140", "冷却液位          80% ")
            AddNode(TreeView1.Nodes("Engine").Nodes("CoolantLevel").Nodes, 9, Enum_NodeType.HalfRow_Icon, "142", " 80% ")
            AddNode(TreeView1.Nodes("Engine").Nodes("CoolantLevel").Nodes, 0, Enum_NodeType.HalfRow_Value, "143", " 80% ")

            AddNode(TreeView1.Nodes("Engine").Nodes, 0, Enum_NodeType.NoDragMove, "PlantBattery", "電池電壓")
            ' Width: "電池" (4) + 12 blanks + "27.6V " (6) = 22.
            AddNode(TreeView1.Nodes("Engine").Nodes("PlantBattery").Nodes, 0, Enum_NodeType.FullRow_Str, "144", "電池            27.6V ")
            AddNode(TreeView1.Nodes("Engine").Nodes("PlantBattery").Nodes, 0, Enum_NodeType.HalfRow_Str, "145", "電池 27.6V ")
            AddNode(TreeView1.Nodes("Engine").Nodes("PlantBattery").Nodes, 10, Enum_NodeType.HalfRow_Icon, "146", " 27.6V ")
            AddNode(TreeView1.Nodes("Engine").Nodes("PlantBattery").Nodes, 0, Enum_NodeType.HalfRow_Value, "147", " 27.6V ")

            AddNode(TreeView1.Nodes("Engine").Nodes, 0, Enum_NodeType.NoDragMove, "ChargerVoltage", "充電機電壓")
            AddNode(TreeView1.Nodes("Engine").Nodes("ChargerVoltage").Nodes, 0, Enum_NodeType.FullRow_Str, "148", "充電機          27.6V ")
            ' The three glyphs take 6 of the 11 half-row columns, so the value follows with no
            ' blank, as in the Chinese branch.
            AddNode(TreeView1.Nodes("Engine").Nodes("ChargerVoltage").Nodes, 0, Enum_NodeType.HalfRow_Str, "149", "充電機27.6V")
            AddNode(TreeView1.Nodes("Engine").Nodes("ChargerVoltage").Nodes, 0, Enum_NodeType.HalfRow_Value, "151", " 27.6V ")


            AddNode(TreeView1.Nodes("Engine").Nodes, 0, Enum_NodeType.NoDragMove, "EngineRunCount", "累計開機次數")
            ' Width: "累計開機次數" (12) + 6 blanks + "100 " (4) = 22.
            AddNode(TreeView1.Nodes("Engine").Nodes("EngineRunCount").Nodes, 0, Enum_NodeType.FullRow_Str, "152", "累計開機次數      100 ")

            AddNode(TreeView1.Nodes("Engine").Nodes, 0, Enum_NodeType.NoDragMove, "EngineRunTime", "累計運行時間")
            ' Width: "累計運行" (8) + 4 blanks + "100:40:03 " (10) = 22.
            AddNode(TreeView1.Nodes("Engine").Nodes("EngineRunTime").Nodes, 0, Enum_NodeType.FullRow_Str, "155", "累計運行    100:40:03 ")
            AddNode(TreeView1.Nodes("Engine").Nodes("EngineRunTime").Nodes, 11, Enum_NodeType.FullRow_Icon, "156", "       100:40:03 ")


            ' The ECU readings again offer only full text and half value, with keys three apart.
            AddNode(TreeView1.Nodes("Engine").Nodes, 0, Enum_NodeType.NoDragMove, "JOilTempECU", "機油溫度(ECU)")
            AddNode(TreeView1.Nodes("Engine").Nodes("JOilTempECU").Nodes, 0, Enum_NodeType.FullRow_Str, "158", "機油溫度         40℃ ")
            AddNode(TreeView1.Nodes("Engine").Nodes("JOilTempECU").Nodes, 0, Enum_NodeType.HalfRow_Value, "161", " 40℃ ")

            AddNode(TreeView1.Nodes("Engine").Nodes, 0, Enum_NodeType.NoDragMove, "ROilTempECU", "燃油溫度(ECU)")
            AddNode(TreeView1.Nodes("Engine").Nodes("ROilTempECU").Nodes, 0, Enum_NodeType.FullRow_Str, "162", "燃油溫度         40℃ ")
            AddNode(TreeView1.Nodes("Engine").Nodes("ROilTempECU").Nodes, 0, Enum_NodeType.HalfRow_Value, "165", " 40℃ ")

            AddNode(TreeView1.Nodes("Engine").Nodes, 0, Enum_NodeType.NoDragMove, "ROilPressureECU", "燃油壓力(ECU)")
            AddNode(TreeView1.Nodes("Engine").Nodes("ROilPressureECU").Nodes, 0, Enum_NodeType.FullRow_Str, "166", "燃油壓力       500kPa ")
            AddNode(TreeView1.Nodes("Engine").Nodes("ROilPressureECU").Nodes, 0, Enum_NodeType.HalfRow_Value, "169", " 500kPa ")

            AddNode(TreeView1.Nodes("Engine").Nodes, 0, Enum_NodeType.NoDragMove, "InletTempECU", "進氣口溫度(ECU)")
            ' Width: "進氣口溫度" (10) + 7 blanks + "40℃ " (5) = 22.
            AddNode(TreeView1.Nodes("Engine").Nodes("InletTempECU").Nodes, 0, Enum_NodeType.FullRow_Str, "170", "進氣口溫度       40℃ ")
            AddNode(TreeView1.Nodes("Engine").Nodes("InletTempECU").Nodes, 0, Enum_NodeType.HalfRow_Value, "173", " 40℃ ")

            AddNode(TreeView1.Nodes("Engine").Nodes, 0, Enum_NodeType.NoDragMove, "ExhaustTempECU", "排氣口溫度(ECU)")
            AddNode(TreeView1.Nodes("Engine").Nodes("ExhaustTempECU").Nodes, 0, Enum_NodeType.FullRow_Str, "174", "排氣口溫度       40℃ ")
            AddNode(TreeView1.Nodes("Engine").Nodes("ExhaustTempECU").Nodes, 0, Enum_NodeType.HalfRow_Value, "177", " 40℃ ")


            AddNode(TreeView1.Nodes("Engine").Nodes, 0, Enum_NodeType.NoDragMove, "TurboPressureECU", "渦輪壓力(ECU)")
            AddNode(TreeView1.Nodes("Engine").Nodes("TurboPressureECU").Nodes, 0, Enum_NodeType.FullRow_Str, "178", "渦輪壓力       500kPa ")
            AddNode(TreeView1.Nodes("Engine").Nodes("TurboPressureECU").Nodes, 0, Enum_NodeType.HalfRow_Value, "181", " 500kPa ")

            AddNode(TreeView1.Nodes("Engine").Nodes, 0, Enum_NodeType.NoDragMove, "CoolantPressureECU", "冷却液壓力(ECU)")
            ' Width: "冷却液壓力" (10) + 5 blanks + "500kPa " (7) = 22.
            AddNode(TreeView1.Nodes("Engine").Nodes("CoolantPressureECU").Nodes, 0, Enum_NodeType.FullRow_Str, "182", "冷却液壓力     500kPa ")
            AddNode(TreeView1.Nodes("Engine").Nodes("CoolantPressureECU").Nodes, 0, Enum_NodeType.HalfRow_Value, "185", " 500kPa ")

            AddNode(TreeView1.Nodes("Engine").Nodes, 0, Enum_NodeType.NoDragMove, "CoolantLevelECU", "冷却液位(ECU)")
            AddNode(TreeView1.Nodes("Engine").Nodes("CoolantLevelECU").Nodes, 0, Enum_NodeType.FullRow_Str, "186", "冷却液位          80% ")
            AddNode(TreeView1.Nodes("Engine").Nodes("CoolantLevelECU").Nodes, 0, Enum_NodeType.HalfRow_Value, "189", " 80% ")


            AddNode(TreeView1.Nodes("Engine").Nodes, 0, Enum_NodeType.NoDragMove, "FuelConsumptionECU", "燃油消耗(ECU)")
            AddNode(TreeView1.Nodes("Engine").Nodes("FuelConsumptionECU").Nodes, 0, Enum_NodeType.FullRow_Str, "190", "燃油消耗        10L/h ")
            AddNode(TreeView1.Nodes("Engine").Nodes("FuelConsumptionECU").Nodes, 0, Enum_NodeType.HalfRow_Value, "193", " 10L/h ")


            AddNode(TreeView1.Nodes("Engine").Nodes, 0, Enum_NodeType.NoDragMove, "TotalFuelConsumptionECU", "累計燃油消耗(ECU)")
            ' Width: "累計燃油消耗" (12) + 4 blanks + "1000L " (6) = 22.
            AddNode(TreeView1.Nodes("Engine").Nodes("TotalFuelConsumptionECU").Nodes, 0, Enum_NodeType.FullRow_Str, "194", "累計燃油消耗    1000L ")
            AddNode(TreeView1.Nodes("Engine").Nodes("TotalFuelConsumptionECU").Nodes, 0, Enum_NodeType.HalfRow_Value, "197", " 1000L ")

            AddNode(TreeView1.Nodes, 0, Enum_NodeType.NoDragMove, "Maintenance", "維護")
            AddNode(TreeView1.Nodes("Maintenance").Nodes, 0, Enum_NodeType.NoDragMove, "MaintenanceTime", "維護時間")
            AddNode(TreeView1.Nodes("Maintenance").Nodes("MaintenanceTime").Nodes, 0, Enum_NodeType.FullRow_Str, "117", "維護時間       200:00 ")
            AddNode(TreeView1.Nodes("Maintenance").Nodes("MaintenanceTime").Nodes, 5, Enum_NodeType.FullRow_Icon, "118", "         200:00 ")
            AddNode(TreeView1.Nodes("Maintenance").Nodes("MaintenanceTime").Nodes, 0, Enum_NodeType.FullRow_Value, "119", "         200:00 ")

            AddNode(TreeView1.Nodes("Maintenance").Nodes, 0, Enum_NodeType.NoDragMove, "MaintenanceDate", "維護日期")
            ' Width: "維護日期" (8) + 3 blanks + date (10) + 1 blank = 22.
            AddNode(TreeView1.Nodes("Maintenance").Nodes("MaintenanceDate").Nodes, 0, Enum_NodeType.FullRow_Str, "206", "維護日期   2017-03-16 ")
            AddNode(TreeView1.Nodes("Maintenance").Nodes("MaintenanceDate").Nodes, 12, Enum_NodeType.FullRow_Icon, "207", "       2017-03-16 ")
            AddNode(TreeView1.Nodes("Maintenance").Nodes("MaintenanceDate").Nodes, 0, Enum_NodeType.FullRow_Value, "208", "       2017-03-16 ")


        Else

            ' English labels keep the same widths as the Chinese ones. For example, "Gens(L-N)220
            ' 220 220V " is 4 + 5 + 13 = 22 columns, and each half-row text is 11.
            AddNode(TreeView1.Nodes, 0, Enum_NodeType.StatusRow, "1", "Status")
            ' English root captions differ in length from the other branches. "User information
            ' page" is 21 characters, and root captions follow no width rule.
            AddNode(TreeView1.Nodes, 0, Enum_NodeType.FullPage_Alarm, "255", "Alarm page")
            AddNode(TreeView1.Nodes, 0, Enum_NodeType.FullPage_UserPage, "254", "User information page")
            AddNode(TreeView1.Nodes, 0, Enum_NodeType.NoDragMove, "DateTime", "Date and time")
            AddNode(TreeView1.Nodes("DateTime").Nodes, 0, Enum_NodeType.FullRow_Value, "116", "2016-09-27 2 14:46:53 ")

            ' The samples use the four letters "Gens" where the other branches use two glyphs, so
            ' they keep the same 4-column label width.
            AddNode(TreeView1.Nodes, 0, Enum_NodeType.NoDragMove, "Gen", "Generator")
            AddNode(TreeView1.Nodes("Gen").Nodes, 0, Enum_NodeType.NoDragMove, "Gen3PPVolt", "Gens 3P phase voltage")
            AddNode(TreeView1.Nodes("Gen").Nodes("Gen3PPVolt").Nodes, 0, Enum_NodeType.FullRow_Str, "2", "Gens(L-N)220 220 220V ")
            AddNode(TreeView1.Nodes("Gen").Nodes("Gen3PPVolt").Nodes, 1, Enum_NodeType.FullRow_Icon, "3", "(L-N)220 220 220V ")
            AddNode(TreeView1.Nodes("Gen").Nodes("Gen3PPVolt").Nodes, 0, Enum_NodeType.FullRow_Value, "4", "     220 220 220V ")

            AddNode(TreeView1.Nodes("Gen").Nodes, 0, Enum_NodeType.NoDragMove, "Gen2P3LVolt", "Gens 2P3W voltage")
            ' Width: "Gens" (4) + 5 blanks + "110 110 220V " (13) = 22.
            AddNode(TreeView1.Nodes("Gen").Nodes("Gen2P3LVolt").Nodes, 0, Enum_NodeType.FullRow_Str, "5", "Gens     110 110 220V ")
            AddNode(TreeView1.Nodes("Gen").Nodes("Gen2P3LVolt").Nodes, 1, Enum_NodeType.FullRow_Icon, "6", "     110 110 220V ")
            AddNode(TreeView1.Nodes("Gen").Nodes("Gen2P3LVolt").Nodes, 0, Enum_NodeType.FullRow_Value, "7", "     110 110 220V ")


            AddNode(TreeView1.Nodes("Gen").Nodes, 0, Enum_NodeType.NoDragMove, "Gen3PLVolt", "Gens 3P line voltage")
            ' Width: "Gens" (4) + "(L-L)" (5) + "380 380 380V " (13) = 22.
            AddNode(TreeView1.Nodes("Gen").Nodes("Gen3PLVolt").Nodes, 0, Enum_NodeType.FullRow_Str, "8", "Gens(L-L)380 380 380V ")
            AddNode(TreeView1.Nodes("Gen").Nodes("Gen3PLVolt").Nodes, 1, Enum_NodeType.FullRow_Icon, "9", "(L-L)380 380 380V ")
            AddNode(TreeView1.Nodes("Gen").Nodes("Gen3PLVolt").Nodes, 0, Enum_NodeType.FullRow_Value, "10", "     380 380 380V ")

            AddNode(TreeView1.Nodes("Gen").Nodes, 0, Enum_NodeType.NoDragMove, "GenAPVolt", "Gens A phase voltage")
            ' Width: "Gens" (4) + "(L1-N)" (6) + 7 blanks + "220V " (5) = 22.
            AddNode(TreeView1.Nodes("Gen").Nodes("GenAPVolt").Nodes, 0, Enum_NodeType.FullRow_Str, "11", "Gens(L1-N)       220V ")
            ' Half text: "Gens" (4) + 2 blanks + "220V " (5) = 11.
            AddNode(TreeView1.Nodes("Gen").Nodes("GenAPVolt").Nodes, 0, Enum_NodeType.HalfRow_Str, "12", "Gens  220V ")
            AddNode(TreeView1.Nodes("Gen").Nodes("GenAPVolt").Nodes, 1, Enum_NodeType.HalfRow_Icon, "13", "  220V ")
            AddNode(TreeView1.Nodes("Gen").Nodes("GenAPVolt").Nodes, 0, Enum_NodeType.HalfRow_Value, "14", "  220V ")

            AddNode(TreeView1.Nodes("Gen").Nodes, 0, Enum_NodeType.NoDragMove, "GenAveragePVolt", "Gens avg phase voltage")
            ' Width: "Gens" (4) + "(LN AVG)" (8) + 5 blanks + "220V " (5) = 22.
            AddNode(TreeView1.Nodes("Gen").Nodes("GenAveragePVolt").Nodes, 0, Enum_NodeType.FullRow_Str, "15", "Gens(LN AVG)     220V ")
            AddNode(TreeView1.Nodes("Gen").Nodes("GenAveragePVolt").Nodes, 0, Enum_NodeType.HalfRow_Str, "16", "Gens  220V ")
            AddNode(TreeView1.Nodes("Gen").Nodes("GenAveragePVolt").Nodes, 1, Enum_NodeType.HalfRow_Icon, "17", "   220V ")
            AddNode(TreeView1.Nodes("Gen").Nodes("GenAveragePVolt").Nodes, 0, Enum_NodeType.HalfRow_Value, "18", "   220V ")

            AddNode(TreeView1.Nodes("Gen").Nodes, 0, Enum_NodeType.NoDragMove, "GenAverageLVolt", "Gens avg line voltage")
            AddNode(TreeView1.Nodes("Gen").Nodes("GenAverageLVolt").Nodes, 0, Enum_NodeType.FullRow_Str, "19", "Gens(LL AVG)     380V ")
            AddNode(TreeView1.Nodes("Gen").Nodes("GenAverageLVolt").Nodes, 0, Enum_NodeType.HalfRow_Str, "20", "Gens  380V ")
            AddNode(TreeView1.Nodes("Gen").Nodes("GenAverageLVolt").Nodes, 1, Enum_NodeType.HalfRow_Icon, "21", "   380V ")
            AddNode(TreeView1.Nodes("Gen").Nodes("GenAverageLVolt").Nodes, 0, Enum_NodeType.HalfRow_Value, "22", "   380V ")

            AddNode(TreeView1.Nodes("Gen").Nodes, 0, Enum_NodeType.NoDragMove, "GenFrequency", "Generator frequency")
            ' Width: "GensFreq" (8) + ":" + 2 blanks + "50.0Hz" (6) + 5 blanks = 22. The eight
            ' letters fill the space the four-glyph label takes elsewhere.
            AddNode(TreeView1.Nodes("Gen").Nodes("GenFrequency").Nodes, 0, Enum_NodeType.FullRow_Str, "23", "GensFreq:  50.0Hz     ")
            AddNode(TreeView1.Nodes("Gen").Nodes("GenFrequency").Nodes, 1, Enum_NodeType.HalfRow_Icon, "25", " 50.0Hz ")
            AddNode(TreeView1.Nodes("Gen").Nodes("GenFrequency").Nodes, 0, Enum_NodeType.HalfRow_Value, "26", " 50.0Hz ")

            AddNode(TreeView1.Nodes("Gen").Nodes, 0, Enum_NodeType.NoDragMove, "GenPhase", "Generator phase")
            ' Width: "Phase" (5) + 4 blanks + "0°120°240°" (7 digits + 3 × 2 = 13) = 22. There is
            ' one blank fewer than in the other branches because "Phase" is one column wider than
            ' two glyphs.
            AddNode(TreeView1.Nodes("Gen").Nodes("GenPhase").Nodes, 0, Enum_NodeType.FullRow_Str, "27", "Phase    0°120°240°")
            AddNode(TreeView1.Nodes("Gen").Nodes("GenPhase").Nodes, 1, Enum_NodeType.FullRow_Icon, "28", "   0°120°240°")
            AddNode(TreeView1.Nodes("Gen").Nodes("GenPhase").Nodes, 0, Enum_NodeType.FullRow_Value, "29", "   0°120°240°")

            ' The mains samples use the four letters "Main" as their label.
            AddNode(TreeView1.Nodes, 0, Enum_NodeType.NoDragMove, "Mains", "Mains")
            AddNode(TreeView1.Nodes("Mains").Nodes, 0, Enum_NodeType.NoDragMove, "Mains3PPVolt", "Mains 3P phase voltage")
            ' Width: "Main" (4) + "(L-N)" (5) + 13 = 22.
            AddNode(TreeView1.Nodes("Mains").Nodes("Mains3PPVolt").Nodes, 0, Enum_NodeType.FullRow_Str, "33", "Main(L-N)220 220 220V ")
            AddNode(TreeView1.Nodes("Mains").Nodes("Mains3PPVolt").Nodes, 2, Enum_NodeType.FullRow_Icon, "34", "(L-N)220 220 220V ")
            AddNode(TreeView1.Nodes("Mains").Nodes("Mains3PPVolt").Nodes, 0, Enum_NodeType.FullRow_Value, "35", "     220 220 220V ")

            AddNode(TreeView1.Nodes("Mains").Nodes, 0, Enum_NodeType.NoDragMove, "Mains2P3LVolt", "Mains 2P3W voltage")
            AddNode(TreeView1.Nodes("Mains").Nodes("Mains2P3LVolt").Nodes, 0, Enum_NodeType.FullRow_Str, "36", "Main     110 110 220V ")
            AddNode(TreeView1.Nodes("Mains").Nodes("Mains2P3LVolt").Nodes, 2, Enum_NodeType.FullRow_Icon, "37", "     110 110 220V ")
            AddNode(TreeView1.Nodes("Mains").Nodes("Mains2P3LVolt").Nodes, 0, Enum_NodeType.FullRow_Value, "38", "     110 110 220V ")


            AddNode(TreeView1.Nodes("Mains").Nodes, 0, Enum_NodeType.NoDragMove, "Mains3PLVolt", "Mains 3P line voltage")
            AddNode(TreeView1.Nodes("Mains").Nodes("Mains3PLVolt").Nodes, 0, Enum_NodeType.FullRow_Str, "39", "Main(L-L)380 380 380V ")
            AddNode(TreeView1.Nodes("Mains").Nodes("Mains3PLVolt").Nodes, 2, Enum_NodeType.FullRow_Icon, "40", "(L-L)380 380 380V ")
            AddNode(TreeView1.Nodes("Mains").Nodes("Mains3PLVolt").Nodes, 0, Enum_NodeType.FullRow_Value, "41", "     380 380 380V ")

            AddNode(TreeView1.Nodes("Mains").Nodes, 0, Enum_NodeType.NoDragMove, "MainsAPVolt", "Mains A phase voltage")
            ' Width: "Main" (4) + "(L1-N)" (6) + 7 blanks + "220V " (5) = 22.
            AddNode(TreeView1.Nodes("Mains").Nodes("MainsAPVolt").Nodes, 0, Enum_NodeType.FullRow_Str, "42", "Main(L1-N)       220V ")
            ' Half text: "Main" (4) + 2 blanks + "220V " (5) = 11.
            AddNode(TreeView1.Nodes("Mains").Nodes("MainsAPVolt").Nodes, 0, Enum_NodeType.HalfRow_Str, "43", "Main  220V ")
            AddNode(TreeView1.Nodes("Mains").Nodes("MainsAPVolt").Nodes, 2, Enum_NodeType.HalfRow_Icon, "44", "   220V ")
            AddNode(TreeView1.Nodes("Mains").Nodes("MainsAPVolt").Nodes, 0, Enum_NodeType.HalfRow_Value, "45", "   220V ")

            AddNode(TreeView1.Nodes("Mains").Nodes, 0, Enum_NodeType.NoDragMove, "MainsAveragePVolt", "Mains avg phase voltage")
            AddNode(TreeView1.Nodes("Mains").Nodes("MainsAveragePVolt").Nodes, 0, Enum_NodeType.FullRow_Str, "46", "Main(LN AVG)     220V ")
            AddNode(TreeView1.Nodes("Mains").Nodes("MainsAveragePVolt").Nodes, 0, Enum_NodeType.HalfRow_Str, "47", "Main  220V ")
            AddNode(TreeView1.Nodes("Mains").Nodes("MainsAveragePVolt").Nodes, 2, Enum_NodeType.HalfRow_Icon, "48", "   220V ")
            AddNode(TreeView1.Nodes("Mains").Nodes("MainsAveragePVolt").Nodes, 0, Enum_NodeType.HalfRow_Value, "49", "   220V ")

            AddNode(TreeView1.Nodes("Mains").Nodes, 0, Enum_NodeType.NoDragMove, "MainsAverageLVolt", "Mains avg line voltage")
            AddNode(TreeView1.Nodes("Mains").Nodes("MainsAverageLVolt").Nodes, 0, Enum_NodeType.FullRow_Str, "50", "Main(LL AVG)     380V ")
            AddNode(TreeView1.Nodes("Mains").Nodes("MainsAverageLVolt").Nodes, 0, Enum_NodeType.HalfRow_Str, "51", "Main  380V ")
            AddNode(TreeView1.Nodes("Mains").Nodes("MainsAverageLVolt").Nodes, 2, Enum_NodeType.HalfRow_Icon, "52", "   380V ")
            AddNode(TreeView1.Nodes("Mains").Nodes("MainsAverageLVolt").Nodes, 0, Enum_NodeType.HalfRow_Value, "53", "   380V ")

            AddNode(TreeView1.Nodes("Mains").Nodes, 0, Enum_NodeType.NoDragMove, "MainsFrequency", "Mains frequency")
            ' Width: "MainFreq" (8) + ":" + 2 blanks + "50.0Hz" (6) + 5 blanks = 22.
            AddNode(TreeView1.Nodes("Mains").Nodes("MainsFrequency").Nodes, 0, Enum_NodeType.FullRow_Str, "54", "MainFreq:  50.0Hz     ")
            AddNode(TreeView1.Nodes("Mains").Nodes("MainsFrequency").Nodes, 2, Enum_NodeType.HalfRow_Icon, "56", " 50.0Hz ")
            AddNode(TreeView1.Nodes("Mains").Nodes("MainsFrequency").Nodes, 0, Enum_NodeType.HalfRow_Value, "57", " 50.0Hz ")

            AddNode(TreeView1.Nodes("Mains").Nodes, 0, Enum_NodeType.NoDragMove, "MainsPhase", "Mains phase")
            ' This is the same string as the generator phase text at key 27 in this branch.
            AddNode(TreeView1.Nodes("Mains").Nodes("MainsPhase").Nodes, 0, Enum_NodeType.FullRow_Str, "58", "Phase    0°120°240°")
            AddNode(TreeView1.Nodes("Mains").Nodes("MainsPhase").Nodes, 2, Enum_NodeType.FullRow_Icon, "59", "   0°120°240°")
            AddNode(TreeView1.Nodes("Mains").Nodes("MainsPhase").Nodes, 0, Enum_NodeType.FullRow_Value, "60", "   0°120°240°")

            AddNode(TreeView1.Nodes, 0, Enum_NodeType.NoDragMove, "Load", "Load")
            AddNode(TreeView1.Nodes("Load").Nodes, 0, Enum_NodeType.NoDragMove, "Load3PCurrent", "Load 3P current")
            ' Width: "Amp" (3) + 3 blanks + "0.0  0.0  0.0 A " (16) = 22. The three-letter label
            ' takes one more blank than the two-glyph label.
            AddNode(TreeView1.Nodes("Load").Nodes("Load3PCurrent").Nodes, 0, Enum_NodeType.FullRow_Str, "64", "Amp   0.0  0.0  0.0 A ")
            AddNode(TreeView1.Nodes("Load").Nodes("Load3PCurrent").Nodes, 3, Enum_NodeType.FullRow_Icon, "65", " 0.0  0.0  0.0 A ")
            AddNode(TreeView1.Nodes("Load").Nodes("Load3PCurrent").Nodes, 0, Enum_NodeType.FullRow_Value, "66", " 0.0  0.0  0.0 A ")

            AddNode(TreeView1.Nodes("Load").Nodes, 0, Enum_NodeType.NoDragMove, "Load2PCurrent", "Load 2P3W current")
            AddNode(TreeView1.Nodes("Load").Nodes("Load2PCurrent").Nodes, 0, Enum_NodeType.FullRow_Str, "67", "Amp   0.0  0.0  0.0 A ")
            AddNode(TreeView1.Nodes("Load").Nodes("Load2PCurrent").Nodes, 3, Enum_NodeType.FullRow_Icon, "68", " 0.0  0.0  0.0 A ")
            AddNode(TreeView1.Nodes("Load").Nodes("Load2PCurrent").Nodes, 0, Enum_NodeType.FullRow_Value, "69", " 0.0  0.0  0.0 A ")

            AddNode(TreeView1.Nodes("Load").Nodes, 0, Enum_NodeType.NoDragMove, "LoadMaxCurrent", "Load max current")
            ' Width: "Amp(MAX)" (8) + 8 blanks + "0.0 A " (6) = 22.
            AddNode(TreeView1.Nodes("Load").Nodes("LoadMaxCurrent").Nodes, 0, Enum_NodeType.FullRow_Str, "70", "Amp(MAX)        0.0 A ")
            ' Half text: "Amp" (3) + 2 blanks + "0.0 A " (6) = 11.
            AddNode(TreeView1.Nodes("Load").Nodes("LoadMaxCurrent").Nodes, 0, Enum_NodeType.HalfRow_Str, "71", "Amp  0.0 A ")
            AddNode(TreeView1.Nodes("Load").Nodes("LoadMaxCurrent").Nodes, 3, Enum_NodeType.HalfRow_Icon, "72", "  0.0 A ")
            AddNode(TreeView1.Nodes("Load").Nodes("LoadMaxCurrent").Nodes, 0, Enum_NodeType.HalfRow_Value, "73", "  0.0 A ")

            AddNode(TreeView1.Nodes("Load").Nodes, 0, Enum_NodeType.NoDragMove, "LoadAPCurrent", "Load A phase current")
            ' Width: "Amp(L1)" (7) + 9 blanks + "0.0 A " (6) = 22.
            AddNode(TreeView1.Nodes("Load").Nodes("LoadAPCurrent").Nodes, 0, Enum_NodeType.FullRow_Str, "74", "Amp(L1)         0.0 A ")
            AddNode(TreeView1.Nodes("Load").Nodes("LoadAPCurrent").Nodes, 0, Enum_NodeType.HalfRow_Str, "75", "Amp  0.0 A ")
            AddNode(TreeView1.Nodes("Load").Nodes("LoadAPCurrent").Nodes, 3, Enum_NodeType.HalfRow_Icon, "76", " 0.0 A ")
            AddNode(TreeView1.Nodes("Load").Nodes("LoadAPCurrent").Nodes, 0, Enum_NodeType.HalfRow_Value, "77", " 0.0 A ")

            AddNode(TreeView1.Nodes("Load").Nodes, 0, Enum_NodeType.NoDragMove, "Load3PkW", "Load 3P kW")
            ' Width: "Power" (5) + 3 blanks + "0    0    0kW " (14) = 22. That is one blank fewer
            ' than after the four-column label elsewhere.
            AddNode(TreeView1.Nodes("Load").Nodes("Load3PkW").Nodes, 0, Enum_NodeType.FullRow_Str, "78", "Power   0    0    0kW ")
            AddNode(TreeView1.Nodes("Load").Nodes("Load3PkW").Nodes, 3, Enum_NodeType.FullRow_Icon, "79", "   0    0    0kW ")
            AddNode(TreeView1.Nodes("Load").Nodes("Load3PkW").Nodes, 0, Enum_NodeType.FullRow_Value, "80", "   0    0    0kW ")


            AddNode(TreeView1.Nodes("Load").Nodes, 0, Enum_NodeType.NoDragMove, "LoadTotalkW", "Load total kW")
            ' Width: "Power" (5) + 1 blank + "0.0kW" (5) + 8 blanks + "0% " (3) = 22.
            AddNode(TreeView1.Nodes("Load").Nodes("LoadTotalkW").Nodes, 0, Enum_NodeType.FullRow_Str, "90", "Power 0.0kW        0% ")
            ' This half text has no trailing blank because it already fills 11 columns: 5 + 1 + 5.
            AddNode(TreeView1.Nodes("Load").Nodes("LoadTotalkW").Nodes, 0, Enum_NodeType.HalfRow_Str, "91", "Power 0.0kW")
            AddNode(TreeView1.Nodes("Load").Nodes("LoadTotalkW").Nodes, 3, Enum_NodeType.HalfRow_Icon, "92", "  0.0kW ")
            ' The same 10-column half value as in the other branches.
            AddNode(TreeView1.Nodes("Load").Nodes("LoadTotalkW").Nodes, 0, Enum_NodeType.HalfRow_Value, "93", "0.0kW  0% ")

            AddNode(TreeView1.Nodes("Load").Nodes, 0, Enum_NodeType.NoDragMove, "LoadTotalkvar", "Load total kvar")
            ' Width: "Power" (5) + 10 blanks + "0.0kvar" (7) = 22.
            AddNode(TreeView1.Nodes("Load").Nodes("LoadTotalkvar").Nodes, 0, Enum_NodeType.FullRow_Str, "94", "Power          0.0kvar")
            AddNode(TreeView1.Nodes("Load").Nodes("LoadTotalkvar").Nodes, 0, Enum_NodeType.HalfRow_Str, "95", "Q   0.0kvar")
            AddNode(TreeView1.Nodes("Load").Nodes("LoadTotalkvar").Nodes, 3, Enum_NodeType.HalfRow_Icon, "96", " 0.0kvar")
            AddNode(TreeView1.Nodes("Load").Nodes("LoadTotalkvar").Nodes, 0, Enum_NodeType.HalfRow_Value, "97", " 0.0kvar")

            AddNode(TreeView1.Nodes("Load").Nodes, 0, Enum_NodeType.NoDragMove, "LoadTotalkVA", "Load total KVA")
            ' Width: "Power" (5) + 10 blanks + "0.0kVA " (7) = 22.
            AddNode(TreeView1.Nodes("Load").Nodes("LoadTotalkVA").Nodes, 0, Enum_NodeType.FullRow_Str, "98", "Power          0.0kVA ")
            AddNode(TreeView1.Nodes("Load").Nodes("LoadTotalkVA").Nodes, 0, Enum_NodeType.HalfRow_Str, "99", "PS  0.0kVA ")
            AddNode(TreeView1.Nodes("Load").Nodes("LoadTotalkVA").Nodes, 3, Enum_NodeType.HalfRow_Icon, "100", " 0.0kVA ")
            AddNode(TreeView1.Nodes("Load").Nodes("LoadTotalkVA").Nodes, 0, Enum_NodeType.HalfRow_Value, "101", " 0.0kVA ")

            AddNode(TreeView1.Nodes("Load").Nodes, 0, Enum_NodeType.NoDragMove, "LoadAveragePF", "Load avg power factor")
            AddNode(TreeView1.Nodes("Load").Nodes("LoadAveragePF").Nodes, 0, Enum_NodeType.FullRow_Str, "102", "PF            0.00    ")
            AddNode(TreeView1.Nodes("Load").Nodes("LoadAveragePF").Nodes, 0, Enum_NodeType.HalfRow_Str, "103", "PF  0.00   ")
            AddNode(TreeView1.Nodes("Load").Nodes("LoadAveragePF").Nodes, 0, Enum_NodeType.HalfRow_Value, "105", "    0.00   ")


            AddNode(TreeView1.Nodes("Load").Nodes, 0, Enum_NodeType.NoDragMove, "LoadPCT", "Load percentage")
            ' Width: "Power" (5) + 12 blanks + "100% " (5) = 22.
            AddNode(TreeView1.Nodes("Load").Nodes("LoadPCT").Nodes, 0, Enum_NodeType.FullRow_Str, "106", "Power            100% ")
            ' Half text: "Power" (5) + 1 blank + "100% " (5) = 11.
            AddNode(TreeView1.Nodes("Load").Nodes("LoadPCT").Nodes, 0, Enum_NodeType.HalfRow_Str, "107", "Power 100% ")
            AddNode(TreeView1.Nodes("Load").Nodes("LoadPCT").Nodes, 3, Enum_NodeType.HalfRow_Icon, "108", " 100% ")
            AddNode(TreeView1.Nodes("Load").Nodes("LoadPCT").Nodes, 0, Enum_NodeType.HalfRow_Value, "109", " 100% ")

            AddNode(TreeView1.Nodes("Load").Nodes, 0, Enum_NodeType.NoDragMove, "LoadkWh", "Total energy")
            ' Width: "Energy" (6) + 9 blanks + "0.0kWh " (7) = 22.
            AddNode(TreeView1.Nodes("Load").Nodes("LoadkWh").Nodes, 0, Enum_NodeType.FullRow_Str, "110", "Energy         0.0kWh ")
            AddNode(TreeView1.Nodes("Load").Nodes("LoadkWh").Nodes, 4, Enum_NodeType.FullRow_Icon, "111", "           0.0kWh ")
            AddNode(TreeView1.Nodes("Load").Nodes("LoadkWh").Nodes, 0, Enum_NodeType.FullRow_Value, "112", "           0.0kWh ")

            AddNode(TreeView1.Nodes, 0, Enum_NodeType.NoDragMove, "Engine", "Engine")
            AddNode(TreeView1.Nodes("Engine").Nodes, 0, Enum_NodeType.NoDragMove, "EngineSpeed", "Speed")
            ' Width: "Speed" (5) + 9 blanks + "1500RPM " (8) = 22.
            AddNode(TreeView1.Nodes("Engine").Nodes("EngineSpeed").Nodes, 0, Enum_NodeType.FullRow_Str, "120", "Speed         1500RPM ")
            AddNode(TreeView1.Nodes("Engine").Nodes("EngineSpeed").Nodes, 6, Enum_NodeType.HalfRow_Icon, "122", "1500RPM ")
            AddNode(TreeView1.Nodes("Engine").Nodes("EngineSpeed").Nodes, 0, Enum_NodeType.HalfRow_Value, "123", "1500RPM ")

            AddNode(TreeView1.Nodes("Engine").Nodes, 0, Enum_NodeType.NoDragMove, "OilPressure", "Oil pressure")
            ' Width: "Oil pressure" (12) + 3 blanks + "500kPa " (7) = 22.
            AddNode(TreeView1.Nodes("Engine").Nodes("OilPressure").Nodes, 0, Enum_NodeType.FullRow_Str, "124", "Oil pressure   500kPa ")
            ' This row has no label, so it is the same string in all three branches.
            AddNode(TreeView1.Nodes("Engine").Nodes("OilPressure").Nodes, 0, Enum_NodeType.FullRow_Str, "125", "  72.5psi    5.0bar ")
            AddNode(TreeView1.Nodes("Engine").Nodes("OilPressure").Nodes, 7, Enum_NodeType.HalfRow_Icon, "126", " 500kPa ")
            AddNode(TreeView1.Nodes("Engine").Nodes("OilPressure").Nodes, 0, Enum_NodeType.HalfRow_Value, "127", " 500kPa ")

            AddNode(TreeView1.Nodes("Engine").Nodes, 0, Enum_NodeType.NoDragMove, "WaterTemperature", "Coolant temperature")
            ' Width: "Coolant temp" (12) + 5 blanks + "40℃ " (5) = 22.
            AddNode(TreeView1.Nodes("Engine").Nodes("WaterTemperature").Nodes, 0, Enum_NodeType.FullRow_Str, "128", "Coolant temp     40℃ ")
            AddNode(TreeView1.Nodes("Engine").Nodes("WaterTemperature").Nodes, 8, Enum_NodeType.HalfRow_Icon, "130", " 40℃ ")
            AddNode(TreeView1.Nodes("Engine").Nodes("WaterTemperature").Nodes, 0, Enum_NodeType.HalfRow_Value, "131", " 40℃ ")

            AddNode(TreeView1.Nodes("Engine").Nodes, 0, Enum_NodeType.NoDragMove, "OilTemperature", "Oil temperature")
            ' Width: "Oil temp" (8) + 9 blanks + "40℃ " (5) = 22.
            AddNode(TreeView1.Nodes("Engine").Nodes("OilTemperature").Nodes, 0, Enum_NodeType.FullRow_Str, "132", "Oil temp         40℃ ")
            AddNode(TreeView1.Nodes("Engine").Nodes("OilTemperature").Nodes, 8, Enum_NodeType.HalfRow_Icon, "134", " 40℃ ")
            AddNode(TreeView1.Nodes("Engine").Nodes("OilTemperature").Nodes, 0, Enum_NodeType.HalfRow_Value, "135", " 40℃ ")

            AddNode(TreeView1.Nodes("Engine").Nodes, 0, Enum_NodeType.NoDragMove, "FuelLevel", "Fuel level")
            ' Width: "Fuel level" (10) + 8 blanks + "80% " (4) = 22.
            AddNode(TreeView1.Nodes("Engine").Nodes("FuelLevel").Nodes, 0, Enum_NodeType.FullRow_Str, "136", "Fuel level        80% ")
            AddNode(TreeView1.Nodes("Engine").Nodes("FuelLevel").Nodes, 9, Enum_NodeType.HalfRow_Icon, "138", " 80% ")
            AddNode(TreeView1.Nodes("Engine").Nodes("FuelLevel").Nodes, 0, Enum_NodeType.HalfRow_Value, "139", " 80% ")

            AddNode(TreeView1.Nodes("Engine").Nodes, 0, Enum_NodeType.NoDragMove, "CoolantLevel", "Coolant level")
            ' Width: "Coolant level" (13) + 5 blanks + "80% " (4) = 22.
            AddNode(TreeView1.Nodes("Engine").Nodes("CoolantLevel").Nodes, 0, Enum_NodeType.FullRow_Str, "140", "Coolant level     80% ")
            AddNode(TreeView1.Nodes("Engine").Nodes("CoolantLevel").Nodes, 9, Enum_NodeType.HalfRow_Icon, "142", " 80% ")
            AddNode(TreeView1.Nodes("Engine").Nodes("CoolantLevel").Nodes, 0, Enum_NodeType.HalfRow_Value, "143", " 80% ")

            AddNode(TreeView1.Nodes("Engine").Nodes, 0, Enum_NodeType.NoDragMove, "PlantBattery", "Plant battery")
            ' The short labels keep the half-row text at 11 columns: 3 + 2 blanks + "27.6V " (6).
            AddNode(TreeView1.Nodes("Engine").Nodes("PlantBattery").Nodes, 0, Enum_NodeType.FullRow_Str, "144", "BAT             27.6V ")
            AddNode(TreeView1.Nodes("Engine").Nodes("PlantBattery").Nodes, 0, Enum_NodeType.HalfRow_Str, "145", "BAT  27.6V ")
            AddNode(TreeView1.Nodes("Engine").Nodes("PlantBattery").Nodes, 10, Enum_NodeType.HalfRow_Icon, "146", " 27.6V ")
            AddNode(TreeView1.Nodes("Engine").Nodes("PlantBattery").Nodes, 0, Enum_NodeType.HalfRow_Value, "147", " 27.6V ")

            AddNode(TreeView1.Nodes("Engine").Nodes, 0, Enum_NodeType.NoDragMove, "ChargerVoltage", "Charger voltage")
            ' Width: "W/L" (3) + 13 blanks + "27.6V " (6) = 22.
            AddNode(TreeView1.Nodes("Engine").Nodes("ChargerVoltage").Nodes, 0, Enum_NodeType.FullRow_Str, "148", "W/L             27.6V ")
            ' Half text: "W/L" (3) + 2 blanks + "27.6V " (6) = 11. This leaves room for the blanks
            ' the Chinese half text at key 149 cannot fit.
            AddNode(TreeView1.Nodes("Engine").Nodes("ChargerVoltage").Nodes, 0, Enum_NodeType.HalfRow_Str, "149", "W/L  27.6V ")
            AddNode(TreeView1.Nodes("Engine").Nodes("ChargerVoltage").Nodes, 0, Enum_NodeType.HalfRow_Value, "151", " 27.6V ")


            ' The start count offers only the full text form, as in the other branches.
            AddNode(TreeView1.Nodes("Engine").Nodes, 0, Enum_NodeType.NoDragMove, "EngineRunCount", "Total start times")
            ' Width: "Starts" (6) + 12 blanks + "100 " (4) = 22.
            AddNode(TreeView1.Nodes("Engine").Nodes("EngineRunCount").Nodes, 0, Enum_NodeType.FullRow_Str, "152", "Starts            100 ")

            AddNode(TreeView1.Nodes("Engine").Nodes, 0, Enum_NodeType.NoDragMove, "EngineRunTime", "Total run time")
            ' Width: "RunHours" (8) + 4 blanks + "100:40:03 " (10) = 22.
            AddNode(TreeView1.Nodes("Engine").Nodes("EngineRunTime").Nodes, 0, Enum_NodeType.FullRow_Str, "155", "RunHours    100:40:03 ")
            AddNode(TreeView1.Nodes("Engine").Nodes("EngineRunTime").Nodes, 11, Enum_NodeType.FullRow_Icon, "156", "       100:40:03 ")


            AddNode(TreeView1.Nodes("Engine").Nodes, 0, Enum_NodeType.NoDragMove, "JOilTempECU", "Oil temperature(ECU)")
            ' Width: "Oil temp." (9) + 8 blanks + "40℃ " (5) = 22. The period makes it differ from
            ' the "Oil temp" label at key 132, which has 9 blanks.
            AddNode(TreeView1.Nodes("Engine").Nodes("JOilTempECU").Nodes, 0, Enum_NodeType.FullRow_Str, "158", "Oil temp.        40℃ ")
            AddNode(TreeView1.Nodes("Engine").Nodes("JOilTempECU").Nodes, 0, Enum_NodeType.HalfRow_Value, "161", " 40℃ ")

            AddNode(TreeView1.Nodes("Engine").Nodes, 0, Enum_NodeType.NoDragMove, "ROilTempECU", "Fuel temperature(ECU)")
            ' Width: "Fuel temp." (10) + 7 blanks + "40℃ " (5) = 22.
            AddNode(TreeView1.Nodes("Engine").Nodes("ROilTempECU").Nodes, 0, Enum_NodeType.FullRow_Str, "162", "Fuel temp.       40℃ ")
            AddNode(TreeView1.Nodes("Engine").Nodes("ROilTempECU").Nodes, 0, Enum_NodeType.HalfRow_Value, "165", " 40℃ ")

            AddNode(TreeView1.Nodes("Engine").Nodes, 0, Enum_NodeType.NoDragMove, "ROilPressureECU", "Fuel pressure(ECU)")
            ' Width: "Fuel pressure" (13) + 2 blanks + "500kPa " (7) = 22.
            AddNode(TreeView1.Nodes("Engine").Nodes("ROilPressureECU").Nodes, 0, Enum_NodeType.FullRow_Str, "166", "Fuel pressure  500kPa ")
            AddNode(TreeView1.Nodes("Engine").Nodes("ROilPressureECU").Nodes, 0, Enum_NodeType.HalfRow_Value, "169", " 500kPa ")

            AddNode(TreeView1.Nodes("Engine").Nodes, 0, Enum_NodeType.NoDragMove, "InletTempECU", "Inlet temperature(ECU)")
            ' Width: "Inlet temp." (11) + 6 blanks + "40℃ " (5) = 22.
            AddNode(TreeView1.Nodes("Engine").Nodes("InletTempECU").Nodes, 0, Enum_NodeType.FullRow_Str, "170", "Inlet temp.      40℃ ")
            AddNode(TreeView1.Nodes("Engine").Nodes("InletTempECU").Nodes, 0, Enum_NodeType.HalfRow_Value, "173", " 40℃ ")

            AddNode(TreeView1.Nodes("Engine").Nodes, 0, Enum_NodeType.NoDragMove, "ExhaustTempECU", "Exhaust temperature(ECU)")
            ' Width: "Exhaust temp." (13) + 4 blanks + "40℃ " (5) = 22.
            AddNode(TreeView1.Nodes("Engine").Nodes("ExhaustTempECU").Nodes, 0, Enum_NodeType.FullRow_Str, "174", "Exhaust temp.    40℃ ")
            AddNode(TreeView1.Nodes("Engine").Nodes("ExhaustTempECU").Nodes, 0, Enum_NodeType.HalfRow_Value, "177", " 40℃ ")


            AddNode(TreeView1.Nodes("Engine").Nodes, 0, Enum_NodeType.NoDragMove, "TurboPressureECU", "Turbo pressure(ECU)")
            ' Width: "Turbo pressure" (14) + 1 blank + "500kPa " (7) = 22.
            AddNode(TreeView1.Nodes("Engine").Nodes("TurboPressureECU").Nodes, 0, Enum_NodeType.FullRow_Str, "178", "Turbo pressure 500kPa ")
            AddNode(TreeView1.Nodes("Engine").Nodes("TurboPressureECU").Nodes, 0, Enum_NodeType.HalfRow_Value, "181", " 500kPa ")

            AddNode(TreeView1.Nodes("Engine").Nodes, 0, Enum_NodeType.NoDragMove, "CoolantPressureECU", "Coolant pressure(ECU)")
            ' Width: "Coolant press." (14) + 1 blank + "500kPa " (7) = 22. The shortened word
            ' leaves room for a single separating blank.
            AddNode(TreeView1.Nodes("Engine").Nodes("CoolantPressureECU").Nodes, 0, Enum_NodeType.FullRow_Str, "182", "Coolant press. 500kPa ")
            AddNode(TreeView1.Nodes("Engine").Nodes("CoolantPressureECU").Nodes, 0, Enum_NodeType.HalfRow_Value, "185", " 500kPa ")

            AddNode(TreeView1.Nodes("Engine").Nodes, 0, Enum_NodeType.NoDragMove, "CoolantLevelECU", "Coolant level(ECU)")
            ' The same text as the English coolant level row at key 140.
            AddNode(TreeView1.Nodes("Engine").Nodes("CoolantLevelECU").Nodes, 0, Enum_NodeType.FullRow_Str, "186", "Coolant level     80% ")
            AddNode(TreeView1.Nodes("Engine").Nodes("CoolantLevelECU").Nodes, 0, Enum_NodeType.HalfRow_Value, "189", " 80% ")


            AddNode(TreeView1.Nodes("Engine").Nodes, 0, Enum_NodeType.NoDragMove, "FuelConsumptionECU", "Fuel consumption(ECU)")
            ' Width: "Fuel consum." (12) + 4 blanks + "10L/h " (6) = 22.
            AddNode(TreeView1.Nodes("Engine").Nodes("FuelConsumptionECU").Nodes, 0, Enum_NodeType.FullRow_Str, "190", "Fuel consum.    10L/h ")
            AddNode(TreeView1.Nodes("Engine").Nodes("FuelConsumptionECU").Nodes, 0, Enum_NodeType.HalfRow_Value, "193", " 10L/h ")


            AddNode(TreeView1.Nodes("Engine").Nodes, 0, Enum_NodeType.NoDragMove, "TotalFuelConsumptionECU", "Total fuel consumption(ECU)")
            ' Width: "TotalFuelUsed" (13) + 3 blanks + "1000L " (6) = 22.
            AddNode(TreeView1.Nodes("Engine").Nodes("TotalFuelConsumptionECU").Nodes, 0, Enum_NodeType.FullRow_Str, "194", "TotalFuelUsed   1000L ")
            AddNode(TreeView1.Nodes("Engine").Nodes("TotalFuelConsumptionECU").Nodes, 0, Enum_NodeType.HalfRow_Value, "197", " 1000L ")

            AddNode(TreeView1.Nodes, 0, Enum_NodeType.NoDragMove, "Maintenance", "Maintenance")
            AddNode(TreeView1.Nodes("Maintenance").Nodes, 0, Enum_NodeType.NoDragMove, "MaintenanceTime", "Maintenance time")
            ' Width: "Maintenance" (11) + 4 blanks + "200:00 " (7) = 22.
            AddNode(TreeView1.Nodes("Maintenance").Nodes("MaintenanceTime").Nodes, 0, Enum_NodeType.FullRow_Str, "117", "Maintenance    200:00 ")
            AddNode(TreeView1.Nodes("Maintenance").Nodes("MaintenanceTime").Nodes, 5, Enum_NodeType.FullRow_Icon, "118", "         200:00 ")
            AddNode(TreeView1.Nodes("Maintenance").Nodes("MaintenanceTime").Nodes, 0, Enum_NodeType.FullRow_Value, "119", "         200:00 ")

            AddNode(TreeView1.Nodes("Maintenance").Nodes, 0, Enum_NodeType.NoDragMove, "MaintenanceDate", "Maintenance date")
            ' The English label fills the row, so no blank separates it from the value:
            ' "Maintenance" (11) + value (10) + trailing blank (1) = 22.
            AddNode(TreeView1.Nodes("Maintenance").Nodes("MaintenanceDate").Nodes, 0, Enum_NodeType.FullRow_Str, "206", "Maintenance2017-03-16 ")
            ' Icon: 7 blanks + date (10) + 1 blank = 18 columns, with second argument 12 as in the
            ' other branches.
            AddNode(TreeView1.Nodes("Maintenance").Nodes("MaintenanceDate").Nodes, 12, Enum_NodeType.FullRow_Icon, "207", "       2017-03-16 ")
            ' This is the last node added in this branch. Control then leaves the If and reaches
            ' EndUpdate.
            AddNode(TreeView1.Nodes("Maintenance").Nodes("MaintenanceDate").Nodes, 0, Enum_NodeType.FullRow_Value, "208", "       2017-03-16 ")

        End If


        ' This pairs with BeginUpdate above, and the filled tree is drawn once here. It is reached
        ' on every path through the language branches.
        TreeView1.EndUpdate()

    End Sub

End Class
#End Region ' Form
