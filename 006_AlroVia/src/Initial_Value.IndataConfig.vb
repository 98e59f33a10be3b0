Partial Module Initial_Value


    ''' <summary>
    ''' This routine rebuilds the whole InitConfig default table for the model named in
    ''' InitValue(0). Each value's meaning comes only from its position, so moving or resizing any
    ''' block changes the index of every value after it.
    ''' </summary>
    Public Sub IndataConfig_Init()

        ' i never decreases; it only grows by the fixed advances below. Its largest value is 2029,
        ' at the channel 2 block, and the highest index computed from it is 2029 + 50 + 43 × 9 =
        ' 2466. Every running-offset write therefore stays inside the 0 to 2704 range that ReDim
        ' sets up.
        Dim i As Integer

        ' indata_string is used only in the assignment just below. Nothing later in this routine
        ' reads or writes it or Config_string, so the rest of the routine fills InitConfig alone.
        Dim indata_string As New _Config_string

        ' Config_string is pointed at a new _Config_string on every call.
        Config_string = indata_string
        ' i is not read until it is set to 26 below. Slots 0 to 25 are written with fixed indices,
        ' so the running offset assumes that prefix stays exactly 26 slots long.
        i = 0
        ' ReDim without Preserve throws away whatever the table held and creates 2705 slots, 0 to
        ' 2704, because the bound is inclusive. Any slot this routine does not write holds the
        ' element type's default value, not a value left from an earlier call. The last loop fills
        ' 2605 to 2704 exactly, so that loop and this bound must change together.
        ReDim InitConfig(2704)
        ' Slots 0 to 7 hold 0, 230, 500, 10, 5, 0, 100, 100. The pair 230 and 500 appears again at
        ' 79 and 81 in the block at 77, and as two pairs in every Delay Matrix record. Nothing in
        ' this routine ties those copies together, so each one has to be changed on its own.
        InitConfig(0) = 0
        InitConfig(1) = 230
        InitConfig(2) = 500
        InitConfig(3) = 10
        InitConfig(4) = 5
        InitConfig(5) = 0
        InitConfig(6) = 100
        InitConfig(7) = 100
        ' From slot 8 to slot 23 the prefix is four groups of four: a 0 or 1, two values, then 5.
        ' The groups start at 8, 12, 16 and 20 and read 1, 120, 116, 5; 1, 80, 84, 5; 0, 114, 110,
        ' 5; and 0, 90, 94, 5. In the groups at 8 and 16 the third value is below the second. In
        ' those at 12 and 20 it is above.
        InitConfig(8) = 1
        InitConfig(9) = 120
        InitConfig(10) = 116
        InitConfig(11) = 5
        '--------------------------
        InitConfig(12) = 1
        InitConfig(13) = 80
        InitConfig(14) = 84
        InitConfig(15) = 5

        InitConfig(16) = 0
        InitConfig(17) = 114
        InitConfig(18) = 110
        InitConfig(19) = 5

        InitConfig(20) = 0
        InitConfig(21) = 90
        InitConfig(22) = 94
        InitConfig(23) = 5

        ' These are the last writes made by fixed index before the running offset begins.
        ' Inserting another slot here without also raising the starting value of i would make the
        ' first running block overwrite it.
        InitConfig(24) = 1
        InitConfig(25) = 1
        ' From here on the position is a running offset. Each block writes i + 0 through i + n − 1
        ' and is followed by i = i + n. The advance must equal the highest offset written plus
        ' one, or every later block shifts to new indices. For example, this block writes 26 to
        ' 38, and the advance of 13 makes i 39.
        i = 26
        ' InitValue(0) must already hold the model name. StartsWith called on Nothing throws
        ' NullReferenceException here, after slots 0 to 25 have been filled. Every name starting
        ' with HGM95 takes this branch, not only the two HGM95 names tested further down.
        If InitValue(0).StartsWith("HGM95") Then
            ' For a name starting with HGM95, slots 26 and 27 become 5 and 30. Any other name,
            ' including HGM9120 and the easYgen names, gets 1 and 1. StartsWith compares
            ' case-sensitively, so a name spelled in lower case falls to the Else here and at
            ' every later HGM95 test.
            InitConfig(i + 0) = 5
            InitConfig(i + 1) = 30
        Else
            InitConfig(i + 0) = 1
            InitConfig(i + 1) = 1
        End If
        ' Slots 28 to 31 are 0, 8, 10 and 10 for every model.
        InitConfig(i + 2) = 0
        InitConfig(i + 3) = 8
        InitConfig(i + 4) = 10
        InitConfig(i + 5) = 10
        If InitValue(0).StartsWith("HGM95") Then
            ' For HGM95 names, slots 32 to 35 become 10, 30, 60, 10. Every other model gets 0, 10,
            ' 10, 0, so two of the four slots differ in both value and zero-ness between the
            ' families.
            InitConfig(i + 6) = 10
            InitConfig(i + 7) = 30
            InitConfig(i + 8) = 60
            InitConfig(i + 9) = 10
        Else
            InitConfig(i + 6) = 0
            InitConfig(i + 7) = 10
            InitConfig(i + 8) = 10
            InitConfig(i + 9) = 0
        End If

        ' Slots 36 to 38 close this block with 20, 0, 0. Slot 38, at i + 12, is the highest slot
        ' written, which is why the advance below is 13 and not 12.
        InitConfig(i + 10) = 20
        InitConfig(i + 11) = 0
        InitConfig(i + 12) = 0
        ' These four slots use absolute indices, although they lie between the channel 2 switch
        ' records, which end at 2466, and the tables that start at 2471. No running-offset write
        ' reaches them as long as channel 2 still ends at 2466, so it does not matter that they
        ' are set this early.
        InitConfig(2467) = 0
        InitConfig(2468) = 0
        InitConfig(2469) = 0
        InitConfig(2470) = 0
        ' i becomes 39 (26 + 13).
        i = i + 13


        '新Generator Protection9
        InitConfig(i + 0) = 0
        ' This 38-slot block runs from 39 to 76. It begins with 0, 118, 1500, 90, 5, 0 at 39 to
        ' 44. The value 1500 also appears as the eighth slot of each Delay Matrix record, and
        ' again nothing links those copies.
        InitConfig(i + 1) = 118
        InitConfig(i + 2) = 1500
        InitConfig(i + 3) = 90
        InitConfig(i + 4) = 5
        InitConfig(i + 5) = 0

        ' Slots 45 to 50 read 1, 114, 2, then 1, 80, 3. The same two triples, 1, 114, 2 and 1, 80,
        ' 3, appear among the triples of the block at 77, starting at 92 and 95.
        InitConfig(i + 6) = 1
        InitConfig(i + 7) = 114
        InitConfig(i + 8) = 2
        InitConfig(i + 9) = 1
        InitConfig(i + 10) = 80
        InitConfig(i + 11) = 3
        InitConfig(i + 12) = 1

        ' With slot 51 (1), slots 51 to 58 form two groups of a 1, two values and 5: 1, 110, 108,
        ' 5 and 1, 86, 90, 5. The block at 77 has the same four-slot shape at 98 to 113, with 84,
        ' 86 in place of 86, 90.
        InitConfig(i + 13) = 110
        InitConfig(i + 14) = 108
        InitConfig(i + 15) = 5
        InitConfig(i + 16) = 1
        InitConfig(i + 17) = 86
        InitConfig(i + 18) = 90
        InitConfig(i + 19) = 5

        ' After 240 at slot 59, slots 60 to 67 form two groups of a 1, two values and 60: 1, 120,
        ' 115, 60 and 1, 85, 90, 60. Slot 68 is 1 again, and slots 69 to 73 are 80, 100, 10, 3, 2.
        InitConfig(i + 20) = 240
        InitConfig(i + 21) = 1
        InitConfig(i + 22) = 120
        InitConfig(i + 23) = 115
        InitConfig(i + 24) = 60
        InitConfig(i + 25) = 1

        InitConfig(i + 26) = 85
        InitConfig(i + 27) = 90
        InitConfig(i + 28) = 60
        InitConfig(i + 29) = 1

        InitConfig(i + 30) = 80
        InitConfig(i + 31) = 100
        InitConfig(i + 32) = 10
        InitConfig(i + 33) = 3
        InitConfig(i + 34) = 2
        ' Slots 74 and 75 are both 30 for HGM95 and both 24 for every other model. Slot 76, set to
        ' 200 just after, is the last slot of the block and gives the advance of 38.
        If InitValue(0).StartsWith("HGM95") Then
            InitConfig(i + 35) = 30
            InitConfig(i + 36) = 30
        Else
            InitConfig(i + 35) = 24
            InitConfig(i + 36) = 24
        End If
        InitConfig(i + 37) = 200

        ' i becomes 77 (39 + 38).
        i = i + 38
        ' This block spans 77 to 115. Slots 80 and 82 are its only model-dependent slots: 90 for
        ' HGM95 and 85 otherwise. The fixed values next to them are 230 at 79 and 500 at 81.
        InitConfig(i + 0) = 0
        InitConfig(i + 1) = 4
        InitConfig(i + 2) = 230
        If InitValue(0).StartsWith("HGM95") Then
            InitConfig(i + 3) = 90
        Else
            InitConfig(i + 3) = 85
        End If
        InitConfig(i + 4) = 500
        If InitValue(0).StartsWith("HGM95") Then
            InitConfig(i + 5) = 90
        Else
            InitConfig(i + 5) = 85
        End If
        InitConfig(i + 6) = 0
        InitConfig(i + 7) = 100
        InitConfig(i + 8) = 100
        ' From slot 86 the block runs as four triples of 1, a value, and 3 or 2, starting at 86,
        ' 89, 92 and 95. Then come four groups of 1, two values and 5, starting at 98, 102, 106
        ' and 110, and finally 1, 1 at 114 and 115. The groups at 106 and 110 repeat those at 98
        ' and 102 value for value.
        InitConfig(i + 9) = 1
        InitConfig(i + 10) = 120
        InitConfig(i + 11) = 3
        InitConfig(i + 12) = 1
        InitConfig(i + 13) = 80
        InitConfig(i + 14) = 3
        InitConfig(i + 15) = 1
        InitConfig(i + 16) = 114
        InitConfig(i + 17) = 2
        InitConfig(i + 18) = 1
        InitConfig(i + 19) = 80
        InitConfig(i + 20) = 3
        InitConfig(i + 21) = 1
        InitConfig(i + 22) = 110
        InitConfig(i + 23) = 108
        InitConfig(i + 24) = 5
        InitConfig(i + 25) = 1
        InitConfig(i + 26) = 84
        InitConfig(i + 27) = 86
        InitConfig(i + 28) = 5
        InitConfig(i + 29) = 1
        InitConfig(i + 30) = 110
        InitConfig(i + 31) = 108
        InitConfig(i + 32) = 5
        InitConfig(i + 33) = 1
        InitConfig(i + 34) = 84
        InitConfig(i + 35) = 86
        InitConfig(i + 36) = 5
        InitConfig(i + 37) = 1
        InitConfig(i + 38) = 1

        ' i becomes 116 (77 + 39).
        i = i + 39
        ' Names are compared whole here. Only these four exact easYgen names, plus any name
        ' starting with HGM96, take this branch. Every HGM95 model falls through to the Else,
        ' which makes its own HGM95 checks.
        If InitValue(0).StartsWith("HGM96") Or _
           InitValue(0) = "easYgen-800" Or _
           InitValue(0) = "easYgen-1800" Or _
           InitValue(0) = "easYgen-700" Or _
           InitValue(0) = "easYgen-1700" Then
            ' This branch and the HGM9120 branch below write the same 19 values slot for slot,
            ' from 116 to 134. A change meant for both must be made in both. The Or operator
            ' evaluates every comparison even after one is true. Nothing here depends on that,
            ' because a Nothing name has already thrown in StartsWith.
            InitConfig(i + 0) = 500
            InitConfig(i + 1) = 500
            InitConfig(i + 2) = 276
            InitConfig(i + 3) = 1
            InitConfig(i + 4) = 120
            InitConfig(i + 5) = 0
            InitConfig(i + 6) = 0
            InitConfig(i + 7) = 10
            InitConfig(i + 8) = 36
            InitConfig(i + 9) = 0
            InitConfig(i + 10) = 10
            InitConfig(i + 11) = 5
            InitConfig(i + 12) = 5
            InitConfig(i + 13) = 0
            InitConfig(i + 14) = 0
            InitConfig(i + 15) = 110
            InitConfig(i + 16) = 105
            InitConfig(i + 17) = 5
            InitConfig(i + 18) = 0

        ElseIf InitValue(0) = "HGM9120" Then
            ' Only the exact name HGM9120 reaches this branch. A name such as easYgen-800 with
            ' extra characters matches neither test above and ends in the Else.
            InitConfig(i + 0) = 500
            InitConfig(i + 1) = 500
            InitConfig(i + 2) = 276
            InitConfig(i + 3) = 1
            InitConfig(i + 4) = 120
            InitConfig(i + 5) = 0
            InitConfig(i + 6) = 0
            InitConfig(i + 7) = 10
            InitConfig(i + 8) = 36
            InitConfig(i + 9) = 0
            InitConfig(i + 10) = 10
            InitConfig(i + 11) = 5
            InitConfig(i + 12) = 5
            InitConfig(i + 13) = 0
            InitConfig(i + 14) = 0
            InitConfig(i + 15) = 110
            InitConfig(i + 16) = 105
            InitConfig(i + 17) = 5
            InitConfig(i + 18) = 0
        Else
            ' The Else writes 2, 1, 2, 1 and 2 at slots 121, 125, 129, 130 and 134. The two
            ' branches above write 0 at all five, so those slots alone separate every model that
            ' lands here from HGM96, easYgen and HGM9120.
            InitConfig(i + 0) = 500
            InitConfig(i + 1) = 500
            InitConfig(i + 2) = 276
            InitConfig(i + 3) = 1
            InitConfig(i + 4) = 120
            InitConfig(i + 5) = 2
            InitConfig(i + 6) = 0
            InitConfig(i + 7) = 10
            InitConfig(i + 8) = 36
            InitConfig(i + 9) = 1
            InitConfig(i + 10) = 10
            InitConfig(i + 11) = 5
            ' The Else also receives every HGM95 model, because no HGM95 name matches either
            ' condition above.
            If InitValue(0).StartsWith("HGM95") Then
                ' For HGM9560, for example, slot 128 becomes 10 and slot 133 (i + 17 below)
                ' becomes 30. A model outside HGM95 that reaches this Else gets 5 in both, which
                ' matches the two branches above at those slots.
                InitConfig(i + 12) = 10
            Else
                InitConfig(i + 12) = 5
            End If
            InitConfig(i + 13) = 2
            InitConfig(i + 14) = 1
            InitConfig(i + 15) = 110
            InitConfig(i + 16) = 105
            If InitValue(0).StartsWith("HGM95") Then
                InitConfig(i + 17) = 30
            Else
                InitConfig(i + 17) = 5
            End If
            InitConfig(i + 18) = 2
        End If

        ' i becomes 135 (116 + 19).
        i = i + 19
        ' Slots 135 to 141 are 5, 50, 30, 50, 0, 0, 1 for every model. The advance of 7 covers
        ' exactly these.
        InitConfig(i + 0) = 5
        InitConfig(i + 1) = 50
        InitConfig(i + 2) = 30
        InitConfig(i + 3) = 50
        InitConfig(i + 4) = 0
        InitConfig(i + 5) = 0
        InitConfig(i + 6) = 1

        ' i becomes 142 (135 + 7).
        i = i + 7
        ' Slots 142 to 151 are fixed: 0, 1, 1, 500, five zeros, then 2 at 151.
        InitConfig(i + 0) = 0
        InitConfig(i + 1) = 1
        InitConfig(i + 2) = 1
        InitConfig(i + 3) = 500
        InitConfig(i + 4) = 0
        InitConfig(i + 5) = 0
        InitConfig(i + 6) = 0
        InitConfig(i + 7) = 0
        InitConfig(i + 8) = 0
        InitConfig(i + 9) = 2

        ' i becomes 152 (142 + 10).
        i = i + 10
        ' Start of channel 1
        InitConfig(i + 0) = 0
        ' After 0 at slots 152 and 153, five runs of ten 8224 values follow, each closed by a
        ' single 0. The runs start at 154, 165, 176, 187 and 198, so they repeat every 11 slots.
        ' The closing zeros sit at 164, 175, 186 and 197, and the last run ends at 207.
        InitConfig(i + 1) = 0
        InitConfig(i + 2) = 8224
        InitConfig(i + 3) = 8224
        InitConfig(i + 4) = 8224
        InitConfig(i + 5) = 8224
        InitConfig(i + 6) = 8224
        InitConfig(i + 7) = 8224
        InitConfig(i + 8) = 8224
        InitConfig(i + 9) = 8224
        InitConfig(i + 10) = 8224
        InitConfig(i + 11) = 8224
        InitConfig(i + 12) = 0
        InitConfig(i + 13) = 8224
        InitConfig(i + 14) = 8224
        InitConfig(i + 15) = 8224
        InitConfig(i + 16) = 8224
        InitConfig(i + 17) = 8224
        InitConfig(i + 18) = 8224
        InitConfig(i + 19) = 8224
        InitConfig(i + 20) = 8224
        InitConfig(i + 21) = 8224
        InitConfig(i + 22) = 8224
        InitConfig(i + 23) = 0
        InitConfig(i + 24) = 8224
        InitConfig(i + 25) = 8224
        InitConfig(i + 26) = 8224
        InitConfig(i + 27) = 8224
        InitConfig(i + 28) = 8224
        InitConfig(i + 29) = 8224
        InitConfig(i + 30) = 8224
        InitConfig(i + 31) = 8224
        InitConfig(i + 32) = 8224
        InitConfig(i + 33) = 8224
        InitConfig(i + 34) = 0
        InitConfig(i + 35) = 8224
        InitConfig(i + 36) = 8224
        InitConfig(i + 37) = 8224
        InitConfig(i + 38) = 8224
        InitConfig(i + 39) = 8224
        InitConfig(i + 40) = 8224
        InitConfig(i + 41) = 8224
        InitConfig(i + 42) = 8224
        InitConfig(i + 43) = 8224
        InitConfig(i + 44) = 8224
        InitConfig(i + 45) = 0
        InitConfig(i + 46) = 8224
        InitConfig(i + 47) = 8224
        InitConfig(i + 48) = 8224
        InitConfig(i + 49) = 8224
        InitConfig(i + 50) = 8224
        InitConfig(i + 51) = 8224
        InitConfig(i + 52) = 8224
        InitConfig(i + 53) = 8224
        InitConfig(i + 54) = 8224
        InitConfig(i + 55) = 8224
        ' Slots 208 to 258, 51 in all, are zeros. The advance of 107 below counts from 152 through
        ' 258, so these trailing zeros are part of the block's length.
        InitConfig(i + 56) = 0
        InitConfig(i + 57) = 0
        InitConfig(i + 58) = 0
        InitConfig(i + 59) = 0
        InitConfig(i + 60) = 0
        InitConfig(i + 61) = 0
        InitConfig(i + 62) = 0
        InitConfig(i + 63) = 0
        InitConfig(i + 64) = 0
        InitConfig(i + 65) = 0
        InitConfig(i + 66) = 0
        InitConfig(i + 67) = 0
        InitConfig(i + 68) = 0
        InitConfig(i + 69) = 0
        InitConfig(i + 70) = 0
        InitConfig(i + 71) = 0
        InitConfig(i + 72) = 0
        InitConfig(i + 73) = 0
        InitConfig(i + 74) = 0
        InitConfig(i + 75) = 0
        InitConfig(i + 76) = 0
        InitConfig(i + 77) = 0
        InitConfig(i + 78) = 0
        InitConfig(i + 79) = 0
        InitConfig(i + 80) = 0
        InitConfig(i + 81) = 0
        InitConfig(i + 82) = 0
        InitConfig(i + 83) = 0
        InitConfig(i + 84) = 0
        InitConfig(i + 85) = 0
        InitConfig(i + 86) = 0
        InitConfig(i + 87) = 0
        InitConfig(i + 88) = 0
        InitConfig(i + 89) = 0
        InitConfig(i + 90) = 0
        InitConfig(i + 91) = 0
        InitConfig(i + 92) = 0
        InitConfig(i + 93) = 0
        InitConfig(i + 94) = 0
        InitConfig(i + 95) = 0
        InitConfig(i + 96) = 0
        InitConfig(i + 97) = 0
        InitConfig(i + 98) = 0
        InitConfig(i + 99) = 0
        InitConfig(i + 100) = 0
        InitConfig(i + 101) = 0
        InitConfig(i + 102) = 0
        InitConfig(i + 103) = 0
        InitConfig(i + 104) = 0
        InitConfig(i + 105) = 0
        InitConfig(i + 106) = 0

        ' i becomes 259 (152 + 107).
        i = i + 107
        ' Slots 259 to 276 hold the run 0, 0, 0, 1, 0, 0, 0, 30 twice, at 259 and at 269. Between
        ' the two runs are 0 at 267 and 30 at 268.
        InitConfig(i + 0) = 0
        InitConfig(i + 1) = 0
        InitConfig(i + 2) = 0
        InitConfig(i + 3) = 1
        InitConfig(i + 4) = 0
        InitConfig(i + 5) = 0
        InitConfig(i + 6) = 0
        InitConfig(i + 7) = 30
        InitConfig(i + 8) = 0
        InitConfig(i + 9) = 30
        InitConfig(i + 10) = 0
        InitConfig(i + 11) = 0
        InitConfig(i + 12) = 0
        InitConfig(i + 13) = 1
        InitConfig(i + 14) = 0
        InitConfig(i + 15) = 0
        InitConfig(i + 16) = 0
        InitConfig(i + 17) = 30

        ' i becomes 277 (259 + 18). The next block spans 227 slots, 277 to 503.
        i = i + 18
        ' This 227-slot block holds records of 43 slots. Each record has a 15-value run at record
        ' offset 18 and ten 8224 at offsets 33 to 42. The first record, at 277, is followed by
        ' eight extra slots up to 327. The others start at 328 (i + 51), 371 (i + 94), 418 (i +
        ' 141) and 461 (i + 184), and slots 414 to 417 lie between the third and the fourth.
        InitConfig(i + 0) = 1
        InitConfig(i + 1) = 7
        InitConfig(i + 2) = 0
        InitConfig(i + 3) = 1
        InitConfig(i + 4) = 98
        InitConfig(i + 5) = 3
        InitConfig(i + 6) = 0
        InitConfig(i + 7) = 0
        InitConfig(i + 8) = 0
        InitConfig(i + 9) = 1
        InitConfig(i + 10) = 95
        InitConfig(i + 11) = 93
        InitConfig(i + 12) = 5
        InitConfig(i + 13) = 0
        InitConfig(i + 14) = 70
        InitConfig(i + 15) = 75
        InitConfig(i + 16) = 5
        InitConfig(i + 17) = 0
        ' The fifteen values from 21 to 20 are followed by ten slots of 8224. The same run appears
        ' at i + 159 and i + 202 in this block, in both Limit records, and in every switch record
        ' of both channels. Changing this default curve means editing every copy.
        InitConfig(i + 18) = 21
        InitConfig(i + 19) = 28
        InitConfig(i + 20) = 39
        InitConfig(i + 21) = 56
        InitConfig(i + 22) = 116
        InitConfig(i + 23) = 258
        InitConfig(i + 24) = 300
        InitConfig(i + 25) = 140
        InitConfig(i + 26) = 110
        InitConfig(i + 27) = 100
        InitConfig(i + 28) = 90
        InitConfig(i + 29) = 80
        InitConfig(i + 30) = 60
        InitConfig(i + 31) = 40
        InitConfig(i + 32) = 20
        InitConfig(i + 33) = 8224
        InitConfig(i + 34) = 8224
        InitConfig(i + 35) = 8224
        InitConfig(i + 36) = 8224
        InitConfig(i + 37) = 8224
        InitConfig(i + 38) = 8224
        InitConfig(i + 39) = 8224
        InitConfig(i + 40) = 8224
        InitConfig(i + 41) = 8224
        InitConfig(i + 42) = 8224
        ' Slots 320 to 327 sit between the ten 8224 values that close the record at 277 and the
        ' record at 328. They read 0, 50, 55, 60 and then 0, 80, 75, 60.
        InitConfig(i + 43) = 0
        InitConfig(i + 44) = 50
        InitConfig(i + 45) = 55
        InitConfig(i + 46) = 60
        InitConfig(i + 47) = 0
        InitConfig(i + 48) = 80
        InitConfig(i + 49) = 75
        InitConfig(i + 50) = 60
        ' The record at 328 opens with 2, 7, where the one at 277 opens with 1, 7 and the one at
        ' 371 with 3. Its slots 334 to 336 read 1, 103, 3.
        InitConfig(i + 51) = 2
        InitConfig(i + 52) = 7
        InitConfig(i + 53) = 0
        InitConfig(i + 54) = 0
        InitConfig(i + 55) = 0
        InitConfig(i + 56) = 0
        InitConfig(i + 57) = 1
        InitConfig(i + 58) = 103
        InitConfig(i + 59) = 3
        InitConfig(i + 60) = 0
        InitConfig(i + 61) = 0
        InitConfig(i + 62) = 0
        InitConfig(i + 63) = 0
        InitConfig(i + 64) = 1
        InitConfig(i + 65) = 124
        InitConfig(i + 66) = 138
        InitConfig(i + 67) = 5
        ' Counted 17 slots from 328, slots 345 to 352 rise from 15 to 200, and slots 353 to 360
        ' rise from 0 to 1000, the last two both 1000. These are the indices at which Frm_curve
        ' reads eight X values and then eight Y values for its second sensor, although it reads
        ' them from IndataConfig.
        InitConfig(i + 68) = 15
        InitConfig(i + 69) = 30
        InitConfig(i + 70) = 50
        InitConfig(i + 71) = 86
        InitConfig(i + 72) = 100
        InitConfig(i + 73) = 132
        InitConfig(i + 74) = 168
        InitConfig(i + 75) = 200
        InitConfig(i + 76) = 0
        InitConfig(i + 77) = 100
        InitConfig(i + 78) = 200
        InitConfig(i + 79) = 400
        InitConfig(i + 80) = 500
        InitConfig(i + 81) = 700
        InitConfig(i + 82) = 1000
        InitConfig(i + 83) = 1000
        InitConfig(i + 84) = 8224
        InitConfig(i + 85) = 8224
        InitConfig(i + 86) = 8224
        InitConfig(i + 87) = 8224
        InitConfig(i + 88) = 8224
        InitConfig(i + 89) = 8224
        InitConfig(i + 90) = 8224
        InitConfig(i + 91) = 8224
        InitConfig(i + 92) = 8224
        InitConfig(i + 93) = 8224
        InitConfig(i + 94) = 3
        ' Slot 372, directly after the 3 at 371, is 0 for HGM95 models and 4 for every other
        ' model.
        If InitValue(0).StartsWith("HGM95") Then
            InitConfig(i + 95) = 0
        Else
            InitConfig(i + 95) = 4
        End If
        InitConfig(i + 96) = 0
        InitConfig(i + 97) = 0
        InitConfig(i + 98) = 0
        InitConfig(i + 99) = 0
        InitConfig(i + 100) = 0
        InitConfig(i + 101) = 0
        InitConfig(i + 102) = 0
        InitConfig(i + 103) = 0
        InitConfig(i + 104) = 0
        InitConfig(i + 105) = 0
        InitConfig(i + 106) = 0
        ' Before the points that follow, slots 384 to 387 hold 1, 10, 15, 5.
        InitConfig(i + 107) = 1
        InitConfig(i + 108) = 10
        InitConfig(i + 109) = 15
        InitConfig(i + 110) = 5
        ' Counted 17 slots from 371, slots 388 to 395 rise from 0 to 200, and slots 396 to 403
        ' rise from 0 to 100. These are the indices Frm_curve reads for its third sensor's X and Y
        ' points in IndataConfig. The record then closes with ten 8224 at 404 to 413.
        InitConfig(i + 111) = 0
        InitConfig(i + 112) = 20
        InitConfig(i + 113) = 40
        InitConfig(i + 114) = 80
        InitConfig(i + 115) = 100
        InitConfig(i + 116) = 120
        InitConfig(i + 117) = 160
        InitConfig(i + 118) = 200
        InitConfig(i + 119) = 0
        InitConfig(i + 120) = 10
        InitConfig(i + 121) = 20
        InitConfig(i + 122) = 40
        InitConfig(i + 123) = 50
        InitConfig(i + 124) = 60
        InitConfig(i + 125) = 80
        InitConfig(i + 126) = 100
        InitConfig(i + 127) = 8224
        InitConfig(i + 128) = 8224
        InitConfig(i + 129) = 8224
        InitConfig(i + 130) = 8224
        InitConfig(i + 131) = 8224
        InitConfig(i + 132) = 8224
        InitConfig(i + 133) = 8224
        InitConfig(i + 134) = 8224
        InitConfig(i + 135) = 8224
        InitConfig(i + 136) = 8224

        ' Slots 414 to 417 hold 0, 10, 80, 60 and belong to none of the 43-slot records. The third
        ' record ended at 413.
        InitConfig(i + 137) = 0
        InitConfig(i + 138) = 10
        InitConfig(i + 139) = 80
        InitConfig(i + 140) = 60
        ' From 418 the block holds two records laid out exactly like the switch records the loops
        ' write near the end. Each has four zeros, then 100, 5, 0, 10, 5, 0, 90, 80, 5, 0, 20, 30,
        ' 5, 0, the 15-value run and ten 8224. The second record starts at 461 and ends at 503,
        ' the last slot of this block.
        InitConfig(i + 141) = 0
        InitConfig(i + 142) = 0
        InitConfig(i + 143) = 0
        InitConfig(i + 144) = 0

        InitConfig(i + 145) = 100
        InitConfig(i + 146) = 5
        InitConfig(i + 147) = 0
        InitConfig(i + 148) = 10
        InitConfig(i + 149) = 5
        InitConfig(i + 150) = 0
        InitConfig(i + 151) = 90
        InitConfig(i + 152) = 80
        InitConfig(i + 153) = 5
        InitConfig(i + 154) = 0
        InitConfig(i + 155) = 20
        InitConfig(i + 156) = 30
        InitConfig(i + 157) = 5
        InitConfig(i + 158) = 0
        InitConfig(i + 159) = 21
        InitConfig(i + 160) = 28
        InitConfig(i + 161) = 39
        InitConfig(i + 162) = 56
        InitConfig(i + 163) = 116
        InitConfig(i + 164) = 258
        InitConfig(i + 165) = 300
        InitConfig(i + 166) = 140
        InitConfig(i + 167) = 110
        InitConfig(i + 168) = 100
        InitConfig(i + 169) = 90
        InitConfig(i + 170) = 80
        InitConfig(i + 171) = 60
        InitConfig(i + 172) = 40
        InitConfig(i + 173) = 20
        InitConfig(i + 174) = 8224
        InitConfig(i + 175) = 8224
        InitConfig(i + 176) = 8224
        InitConfig(i + 177) = 8224
        InitConfig(i + 178) = 8224
        InitConfig(i + 179) = 8224
        InitConfig(i + 180) = 8224
        InitConfig(i + 181) = 8224
        InitConfig(i + 182) = 8224
        InitConfig(i + 183) = 8224

        InitConfig(i + 184) = 0
        InitConfig(i + 185) = 0
        InitConfig(i + 186) = 0
        InitConfig(i + 187) = 0

        InitConfig(i + 188) = 100
        InitConfig(i + 189) = 5
        InitConfig(i + 190) = 0
        InitConfig(i + 191) = 10
        InitConfig(i + 192) = 5
        InitConfig(i + 193) = 0
        InitConfig(i + 194) = 90
        InitConfig(i + 195) = 80
        InitConfig(i + 196) = 5
        InitConfig(i + 197) = 0
        InitConfig(i + 198) = 20
        InitConfig(i + 199) = 30
        InitConfig(i + 200) = 5
        InitConfig(i + 201) = 0
        InitConfig(i + 202) = 21
        InitConfig(i + 203) = 28
        InitConfig(i + 204) = 39
        InitConfig(i + 205) = 56
        InitConfig(i + 206) = 116
        InitConfig(i + 207) = 258
        InitConfig(i + 208) = 300
        InitConfig(i + 209) = 140
        InitConfig(i + 210) = 110
        InitConfig(i + 211) = 100
        InitConfig(i + 212) = 90
        InitConfig(i + 213) = 80
        InitConfig(i + 214) = 60
        InitConfig(i + 215) = 40
        InitConfig(i + 216) = 20
        InitConfig(i + 217) = 8224
        InitConfig(i + 218) = 8224
        InitConfig(i + 219) = 8224
        InitConfig(i + 220) = 8224
        InitConfig(i + 221) = 8224
        InitConfig(i + 222) = 8224
        InitConfig(i + 223) = 8224
        InitConfig(i + 224) = 8224
        InitConfig(i + 225) = 8224
        InitConfig(i + 226) = 8224

        ' i becomes 504 (277 + 227).
        i = i + 227
        ' This block holds twelve records of 15 slots each, at i + 15 × n. Each record is four
        ' settings, then 20, then ten slots of 8224, and 12 × 15 gives the advance of 180. HGM9560
        ' and HGM9580 have their own values in some records. Any other HGM95 model takes the last
        ' branch of each inner check.
        If InitValue(0).StartsWith("HGM95") Then
            ' The record starts at 504, 519, 534 and so on, 15 slots apart. In record 0, HGM9560
            ' and the generic HGM95 branch both write 31, 0, 0, 0. Only HGM9580 differs, with 28.
            ' Record 0 occupies 504 to 518.
            If InitValue(0) = "HGM9560" Then
                InitConfig(i + 0) = 31
                InitConfig(i + 1) = 0
                InitConfig(i + 2) = 0
                InitConfig(i + 3) = 0
            ElseIf InitValue(0) = "HGM9580" Then
                InitConfig(i + 0) = 28
                InitConfig(i + 1) = 0
                InitConfig(i + 2) = 0
                InitConfig(i + 3) = 0
            Else
                InitConfig(i + 0) = 31
                InitConfig(i + 1) = 0
                InitConfig(i + 2) = 0
                InitConfig(i + 3) = 0
            End If

            ' In each record, slot i + 4 is 20 and slots i + 5 to i + 14 are 8224. Only the first
            ' four slots of a record vary by model. For record 0 the 20 is at 508 and the run of
            ' 8224 covers 509 to 518.
            InitConfig(i + 4) = 20
            InitConfig(i + 5) = 8224
            InitConfig(i + 6) = 8224
            InitConfig(i + 7) = 8224
            InitConfig(i + 8) = 8224
            InitConfig(i + 9) = 8224
            InitConfig(i + 10) = 8224
            InitConfig(i + 11) = 8224
            InitConfig(i + 12) = 8224
            InitConfig(i + 13) = 8224
            InitConfig(i + 14) = 8224

            If InitValue(0) = "HGM9560" Then
                ' Record 1 starts at 519. HGM9560 writes 0, 0, 2, 3 and HGM9580 writes 0, 0, 2, 2.
                ' Other HGM95 models get 27, 0, 0, 0, and record 2 at 534 has the same shape with
                ' 26 in place of 27. An HGM9580, for instance, ends with slots 519 to 522 reading
                ' 0, 0, 2, 2.
                InitConfig(i + 15) = 0
                InitConfig(i + 16) = 0
                InitConfig(i + 17) = 2
                InitConfig(i + 18) = 3
            ElseIf InitValue(0) = "HGM9580" Then
                InitConfig(i + 15) = 0
                InitConfig(i + 16) = 0
                InitConfig(i + 17) = 2
                InitConfig(i + 18) = 2
            Else
                InitConfig(i + 15) = 27
                InitConfig(i + 16) = 0
                InitConfig(i + 17) = 0
                InitConfig(i + 18) = 0
            End If

            InitConfig(i + 19) = 20
            InitConfig(i + 20) = 8224
            InitConfig(i + 21) = 8224
            InitConfig(i + 22) = 8224
            InitConfig(i + 23) = 8224
            InitConfig(i + 24) = 8224
            InitConfig(i + 25) = 8224
            InitConfig(i + 26) = 8224
            InitConfig(i + 27) = 8224
            InitConfig(i + 28) = 8224
            InitConfig(i + 29) = 8224
            If InitValue(0) = "HGM9560" Then
                InitConfig(i + 30) = 0
                InitConfig(i + 31) = 0
                InitConfig(i + 32) = 2
                InitConfig(i + 33) = 3
            ElseIf InitValue(0) = "HGM9580" Then
                InitConfig(i + 30) = 0
                InitConfig(i + 31) = 0
                InitConfig(i + 32) = 2
                InitConfig(i + 33) = 2
            Else
                InitConfig(i + 30) = 26
                InitConfig(i + 31) = 0
                InitConfig(i + 32) = 0
                InitConfig(i + 33) = 0
            End If
            InitConfig(i + 34) = 20
            InitConfig(i + 35) = 8224
            InitConfig(i + 36) = 8224
            InitConfig(i + 37) = 8224
            InitConfig(i + 38) = 8224
            InitConfig(i + 39) = 8224
            InitConfig(i + 40) = 8224
            InitConfig(i + 41) = 8224
            InitConfig(i + 42) = 8224
            InitConfig(i + 43) = 8224
            InitConfig(i + 44) = 8224
            ' Records 3 and 4, at 549 and 564, begin with 13, 0 and 0, 0 for every HGM95 model.
            ' Only their third and fourth slots change: 2, 3 for HGM9560, 2, 2 for HGM9580 and 3,
            ' 4 for any other HGM95 name.
            InitConfig(i + 45) = 13
            InitConfig(i + 46) = 0
            If InitValue(0) = "HGM9560" Then
                InitConfig(i + 47) = 2
                InitConfig(i + 48) = 3
            ElseIf InitValue(0) = "HGM9580" Then
                InitConfig(i + 47) = 2
                InitConfig(i + 48) = 2
            Else
                InitConfig(i + 47) = 3
                InitConfig(i + 48) = 4
            End If
            InitConfig(i + 49) = 20
            InitConfig(i + 50) = 8224
            InitConfig(i + 51) = 8224
            InitConfig(i + 52) = 8224
            InitConfig(i + 53) = 8224
            InitConfig(i + 54) = 8224
            InitConfig(i + 55) = 8224
            InitConfig(i + 56) = 8224
            InitConfig(i + 57) = 8224
            InitConfig(i + 58) = 8224
            InitConfig(i + 59) = 8224
            InitConfig(i + 60) = 0
            InitConfig(i + 61) = 0
            If InitValue(0) = "HGM9560" Then
                InitConfig(i + 62) = 2
                InitConfig(i + 63) = 3
            ElseIf InitValue(0) = "HGM9580" Then
                InitConfig(i + 62) = 2
                InitConfig(i + 63) = 2
            Else
                InitConfig(i + 62) = 3
                InitConfig(i + 63) = 4
            End If
            InitConfig(i + 64) = 20
            InitConfig(i + 65) = 8224
            InitConfig(i + 66) = 8224
            InitConfig(i + 67) = 8224
            InitConfig(i + 68) = 8224
            InitConfig(i + 69) = 8224
            InitConfig(i + 70) = 8224
            InitConfig(i + 71) = 8224
            InitConfig(i + 72) = 8224
            InitConfig(i + 73) = 8224
            InitConfig(i + 74) = 8224
            If InitValue(0) = "HGM9560" Then
                InitConfig(i + 75) = 0
                InitConfig(i + 76) = 0
                InitConfig(i + 77) = 2
                InitConfig(i + 78) = 3
            ElseIf InitValue(0) = "HGM9580" Then
                InitConfig(i + 75) = 0
                InitConfig(i + 76) = 0
                InitConfig(i + 77) = 2
                InitConfig(i + 78) = 2
            Else
                ' In record 5, at 579, the generic HGM95 branch sets all four leading slots to 44,
                ' 0, 3, 4. HGM9560 and HGM9580 keep 0, 0 in the first two slots and differ from
                ' each other only in the fourth.
                InitConfig(i + 75) = 44
                InitConfig(i + 76) = 0
                InitConfig(i + 77) = 3
                InitConfig(i + 78) = 4
            End If
            InitConfig(i + 79) = 20
            InitConfig(i + 80) = 8224
            InitConfig(i + 81) = 8224
            InitConfig(i + 82) = 8224
            InitConfig(i + 83) = 8224
            InitConfig(i + 84) = 8224
            InitConfig(i + 85) = 8224
            InitConfig(i + 86) = 8224
            InitConfig(i + 87) = 8224
            InitConfig(i + 88) = 8224
            InitConfig(i + 89) = 8224
            InitConfig(i + 90) = 0
            InitConfig(i + 91) = 0
            If InitValue(0) = "HGM9560" Then
                InitConfig(i + 92) = 2
                InitConfig(i + 93) = 3
            ElseIf InitValue(0) = "HGM9580" Then
                InitConfig(i + 92) = 2
                InitConfig(i + 93) = 2
            Else
                InitConfig(i + 92) = 3
                InitConfig(i + 93) = 4
            End If
            InitConfig(i + 94) = 20
            InitConfig(i + 95) = 8224
            InitConfig(i + 96) = 8224
            InitConfig(i + 97) = 8224
            InitConfig(i + 98) = 8224
            InitConfig(i + 99) = 8224
            InitConfig(i + 100) = 8224
            InitConfig(i + 101) = 8224
            InitConfig(i + 102) = 8224
            InitConfig(i + 103) = 8224
            InitConfig(i + 104) = 8224
            ' Record 7, at 609, is 15, 0, 0, 0 for every HGM95 model. Outside HGM95 the same
            ' record is 0, 0, 0, 0 in both inner branches.
            InitConfig(i + 105) = 15
            InitConfig(i + 106) = 0
            InitConfig(i + 107) = 0
            InitConfig(i + 108) = 0
            InitConfig(i + 109) = 20
            InitConfig(i + 110) = 8224
            InitConfig(i + 111) = 8224
            InitConfig(i + 112) = 8224
            InitConfig(i + 113) = 8224
            InitConfig(i + 114) = 8224
            InitConfig(i + 115) = 8224
            InitConfig(i + 116) = 8224
            InitConfig(i + 117) = 8224
            InitConfig(i + 118) = 8224
            InitConfig(i + 119) = 8224
            ' Records 8 to 11 start at 624, 639, 654 and 669 and have all-zero leading slots. The
            ' last 8224 lands on 683, the final slot of the block.
            InitConfig(i + 120) = 0
            InitConfig(i + 121) = 0
            InitConfig(i + 122) = 0
            InitConfig(i + 123) = 0
            InitConfig(i + 124) = 20
            InitConfig(i + 125) = 8224
            InitConfig(i + 126) = 8224
            InitConfig(i + 127) = 8224
            InitConfig(i + 128) = 8224
            InitConfig(i + 129) = 8224
            InitConfig(i + 130) = 8224
            InitConfig(i + 131) = 8224
            InitConfig(i + 132) = 8224
            InitConfig(i + 133) = 8224
            InitConfig(i + 134) = 8224
            InitConfig(i + 135) = 0
            InitConfig(i + 136) = 0
            InitConfig(i + 137) = 0
            InitConfig(i + 138) = 0
            InitConfig(i + 139) = 20
            InitConfig(i + 140) = 8224
            InitConfig(i + 141) = 8224
            InitConfig(i + 142) = 8224
            InitConfig(i + 143) = 8224
            InitConfig(i + 144) = 8224
            InitConfig(i + 145) = 8224
            InitConfig(i + 146) = 8224
            InitConfig(i + 147) = 8224
            InitConfig(i + 148) = 8224
            InitConfig(i + 149) = 8224
            InitConfig(i + 150) = 0
            InitConfig(i + 151) = 0
            InitConfig(i + 152) = 0
            InitConfig(i + 153) = 0
            InitConfig(i + 154) = 20
            InitConfig(i + 155) = 8224
            InitConfig(i + 156) = 8224
            InitConfig(i + 157) = 8224
            InitConfig(i + 158) = 8224
            InitConfig(i + 159) = 8224
            InitConfig(i + 160) = 8224
            InitConfig(i + 161) = 8224
            InitConfig(i + 162) = 8224
            InitConfig(i + 163) = 8224
            InitConfig(i + 164) = 8224
            InitConfig(i + 165) = 0
            InitConfig(i + 166) = 0
            InitConfig(i + 167) = 0
            InitConfig(i + 168) = 0
            InitConfig(i + 169) = 20
            InitConfig(i + 170) = 8224
            InitConfig(i + 171) = 8224
            InitConfig(i + 172) = 8224
            InitConfig(i + 173) = 8224
            InitConfig(i + 174) = 8224
            InitConfig(i + 175) = 8224
            InitConfig(i + 176) = 8224
            InitConfig(i + 177) = 8224
            InitConfig(i + 178) = 8224
            InitConfig(i + 179) = 8224
        Else
            ' Only the first eight records, i + 0 to i + 119, differ between HGM9120 and the other
            ' models outside HGM95.
            If InitValue(0) = "HGM9120" Then
                ' For HGM9120, records 0 to 2 carry 2 in their third slot and 0, 1, 2 in their
                ' fourth slot, at 507, 522 and 537. Record 5, at 579, is 0, 0, 2, 0.
                InitConfig(i + 0) = 0
                InitConfig(i + 1) = 0
                InitConfig(i + 2) = 2
                InitConfig(i + 3) = 0
                InitConfig(i + 4) = 20
                InitConfig(i + 5) = 8224
                InitConfig(i + 6) = 8224
                InitConfig(i + 7) = 8224
                InitConfig(i + 8) = 8224
                InitConfig(i + 9) = 8224
                InitConfig(i + 10) = 8224
                InitConfig(i + 11) = 8224
                InitConfig(i + 12) = 8224
                InitConfig(i + 13) = 8224
                InitConfig(i + 14) = 8224
                InitConfig(i + 15) = 0
                InitConfig(i + 16) = 0
                InitConfig(i + 17) = 2
                InitConfig(i + 18) = 1
                InitConfig(i + 19) = 20
                InitConfig(i + 20) = 8224
                InitConfig(i + 21) = 8224
                InitConfig(i + 22) = 8224
                InitConfig(i + 23) = 8224
                InitConfig(i + 24) = 8224
                InitConfig(i + 25) = 8224
                InitConfig(i + 26) = 8224
                InitConfig(i + 27) = 8224
                InitConfig(i + 28) = 8224
                InitConfig(i + 29) = 8224
                InitConfig(i + 30) = 0
                InitConfig(i + 31) = 0
                InitConfig(i + 32) = 2
                InitConfig(i + 33) = 2
                InitConfig(i + 34) = 20
                InitConfig(i + 35) = 8224
                InitConfig(i + 36) = 8224
                InitConfig(i + 37) = 8224
                InitConfig(i + 38) = 8224
                InitConfig(i + 39) = 8224
                InitConfig(i + 40) = 8224
                InitConfig(i + 41) = 8224
                InitConfig(i + 42) = 8224
                InitConfig(i + 43) = 8224
                InitConfig(i + 44) = 8224
                InitConfig(i + 45) = 0
                InitConfig(i + 46) = 0
                InitConfig(i + 47) = 0
                InitConfig(i + 48) = 0
                InitConfig(i + 49) = 20
                InitConfig(i + 50) = 8224
                InitConfig(i + 51) = 8224
                InitConfig(i + 52) = 8224
                InitConfig(i + 53) = 8224
                InitConfig(i + 54) = 8224
                InitConfig(i + 55) = 8224
                InitConfig(i + 56) = 8224
                InitConfig(i + 57) = 8224
                InitConfig(i + 58) = 8224
                InitConfig(i + 59) = 8224
                InitConfig(i + 60) = 0
                InitConfig(i + 61) = 0
                InitConfig(i + 62) = 0
                InitConfig(i + 63) = 0
                InitConfig(i + 64) = 20
                InitConfig(i + 65) = 8224
                InitConfig(i + 66) = 8224
                InitConfig(i + 67) = 8224
                InitConfig(i + 68) = 8224
                InitConfig(i + 69) = 8224
                InitConfig(i + 70) = 8224
                InitConfig(i + 71) = 8224
                InitConfig(i + 72) = 8224
                InitConfig(i + 73) = 8224
                InitConfig(i + 74) = 8224
                InitConfig(i + 75) = 0
                InitConfig(i + 76) = 0
                InitConfig(i + 77) = 2
                InitConfig(i + 78) = 0
                InitConfig(i + 79) = 20
                InitConfig(i + 80) = 8224
                InitConfig(i + 81) = 8224
                InitConfig(i + 82) = 8224
                InitConfig(i + 83) = 8224
                InitConfig(i + 84) = 8224
                InitConfig(i + 85) = 8224
                InitConfig(i + 86) = 8224
                InitConfig(i + 87) = 8224
                InitConfig(i + 88) = 8224
                InitConfig(i + 89) = 8224
                ' Record 6, at 594, starts with 5 in both branches outside HGM95. This record and
                ' record 7 are the same in the HGM9120 branch and in the Else.
                InitConfig(i + 90) = 5
                InitConfig(i + 91) = 0
                InitConfig(i + 92) = 0
                InitConfig(i + 93) = 0
                InitConfig(i + 94) = 20
                InitConfig(i + 95) = 8224
                InitConfig(i + 96) = 8224
                InitConfig(i + 97) = 8224
                InitConfig(i + 98) = 8224
                InitConfig(i + 99) = 8224
                InitConfig(i + 100) = 8224
                InitConfig(i + 101) = 8224
                InitConfig(i + 102) = 8224
                InitConfig(i + 103) = 8224
                InitConfig(i + 104) = 8224
                InitConfig(i + 105) = 0
                InitConfig(i + 106) = 0
                InitConfig(i + 107) = 0
                InitConfig(i + 108) = 0
                InitConfig(i + 109) = 20
                InitConfig(i + 110) = 8224
                InitConfig(i + 111) = 8224
                InitConfig(i + 112) = 8224
                InitConfig(i + 113) = 8224
                InitConfig(i + 114) = 8224
                InitConfig(i + 115) = 8224
                InitConfig(i + 116) = 8224
                InitConfig(i + 117) = 8224
                InitConfig(i + 118) = 8224
                InitConfig(i + 119) = 8224
            Else
                ' The other models start records 0 to 2 with 28, 26 and 27. The 0, 0, 2 pattern
                ' with 0, 1, 2 in the fourth slot, which HGM9120 has in records 0 to 2, moves here
                ' to records 3 to 5, at 549, 564 and 579.
                InitConfig(i + 0) = 28
                InitConfig(i + 1) = 0
                InitConfig(i + 2) = 0
                InitConfig(i + 3) = 0
                InitConfig(i + 4) = 20
                InitConfig(i + 5) = 8224
                InitConfig(i + 6) = 8224
                InitConfig(i + 7) = 8224
                InitConfig(i + 8) = 8224
                InitConfig(i + 9) = 8224
                InitConfig(i + 10) = 8224
                InitConfig(i + 11) = 8224
                InitConfig(i + 12) = 8224
                InitConfig(i + 13) = 8224
                InitConfig(i + 14) = 8224
                InitConfig(i + 15) = 26
                InitConfig(i + 16) = 0
                InitConfig(i + 17) = 0
                InitConfig(i + 18) = 0
                InitConfig(i + 19) = 20
                InitConfig(i + 20) = 8224
                InitConfig(i + 21) = 8224
                InitConfig(i + 22) = 8224
                InitConfig(i + 23) = 8224
                InitConfig(i + 24) = 8224
                InitConfig(i + 25) = 8224
                InitConfig(i + 26) = 8224
                InitConfig(i + 27) = 8224
                InitConfig(i + 28) = 8224
                InitConfig(i + 29) = 8224
                InitConfig(i + 30) = 27
                InitConfig(i + 31) = 0
                InitConfig(i + 32) = 0
                InitConfig(i + 33) = 0
                InitConfig(i + 34) = 20
                InitConfig(i + 35) = 8224
                InitConfig(i + 36) = 8224
                InitConfig(i + 37) = 8224
                InitConfig(i + 38) = 8224
                InitConfig(i + 39) = 8224
                InitConfig(i + 40) = 8224
                InitConfig(i + 41) = 8224
                InitConfig(i + 42) = 8224
                InitConfig(i + 43) = 8224
                InitConfig(i + 44) = 8224
                InitConfig(i + 45) = 0
                InitConfig(i + 46) = 0
                InitConfig(i + 47) = 2
                InitConfig(i + 48) = 0
                InitConfig(i + 49) = 20
                InitConfig(i + 50) = 8224
                InitConfig(i + 51) = 8224
                InitConfig(i + 52) = 8224
                InitConfig(i + 53) = 8224
                InitConfig(i + 54) = 8224
                InitConfig(i + 55) = 8224
                InitConfig(i + 56) = 8224
                InitConfig(i + 57) = 8224
                InitConfig(i + 58) = 8224
                InitConfig(i + 59) = 8224
                InitConfig(i + 60) = 0
                InitConfig(i + 61) = 0
                InitConfig(i + 62) = 2
                InitConfig(i + 63) = 1
                InitConfig(i + 64) = 20
                InitConfig(i + 65) = 8224
                InitConfig(i + 66) = 8224
                InitConfig(i + 67) = 8224
                InitConfig(i + 68) = 8224
                InitConfig(i + 69) = 8224
                InitConfig(i + 70) = 8224
                InitConfig(i + 71) = 8224
                InitConfig(i + 72) = 8224
                InitConfig(i + 73) = 8224
                InitConfig(i + 74) = 8224
                InitConfig(i + 75) = 0
                InitConfig(i + 76) = 0
                InitConfig(i + 77) = 2
                InitConfig(i + 78) = 2
                InitConfig(i + 79) = 20
                InitConfig(i + 80) = 8224
                InitConfig(i + 81) = 8224
                InitConfig(i + 82) = 8224
                InitConfig(i + 83) = 8224
                InitConfig(i + 84) = 8224
                InitConfig(i + 85) = 8224
                InitConfig(i + 86) = 8224
                InitConfig(i + 87) = 8224
                InitConfig(i + 88) = 8224
                InitConfig(i + 89) = 8224
                InitConfig(i + 90) = 5
                InitConfig(i + 91) = 0
                InitConfig(i + 92) = 0
                InitConfig(i + 93) = 0
                InitConfig(i + 94) = 20
                InitConfig(i + 95) = 8224
                InitConfig(i + 96) = 8224
                InitConfig(i + 97) = 8224
                InitConfig(i + 98) = 8224
                InitConfig(i + 99) = 8224
                InitConfig(i + 100) = 8224
                InitConfig(i + 101) = 8224
                InitConfig(i + 102) = 8224
                InitConfig(i + 103) = 8224
                InitConfig(i + 104) = 8224
                InitConfig(i + 105) = 0
                InitConfig(i + 106) = 0
                InitConfig(i + 107) = 0
                InitConfig(i + 108) = 0
                InitConfig(i + 109) = 20
                InitConfig(i + 110) = 8224
                InitConfig(i + 111) = 8224
                InitConfig(i + 112) = 8224
                InitConfig(i + 113) = 8224
                InitConfig(i + 114) = 8224
                InitConfig(i + 115) = 8224
                InitConfig(i + 116) = 8224
                InitConfig(i + 117) = 8224
                InitConfig(i + 118) = 8224
                InitConfig(i + 119) = 8224
            End If

            ' Records 8 to 11 are shared by every model outside HGM95. The HGM95 branch writes the
            ' same four records separately, with the same values, so a change must be made in both
            ' places.
            InitConfig(i + 120) = 0
            InitConfig(i + 121) = 0
            InitConfig(i + 122) = 0
            InitConfig(i + 123) = 0
            InitConfig(i + 124) = 20
            InitConfig(i + 125) = 8224
            InitConfig(i + 126) = 8224
            InitConfig(i + 127) = 8224
            InitConfig(i + 128) = 8224
            InitConfig(i + 129) = 8224
            InitConfig(i + 130) = 8224
            InitConfig(i + 131) = 8224
            InitConfig(i + 132) = 8224
            InitConfig(i + 133) = 8224
            InitConfig(i + 134) = 8224
            InitConfig(i + 135) = 0
            InitConfig(i + 136) = 0
            InitConfig(i + 137) = 0
            InitConfig(i + 138) = 0
            InitConfig(i + 139) = 20
            InitConfig(i + 140) = 8224
            InitConfig(i + 141) = 8224
            InitConfig(i + 142) = 8224
            InitConfig(i + 143) = 8224
            InitConfig(i + 144) = 8224
            InitConfig(i + 145) = 8224
            InitConfig(i + 146) = 8224
            InitConfig(i + 147) = 8224
            InitConfig(i + 148) = 8224
            InitConfig(i + 149) = 8224
            InitConfig(i + 150) = 0
            InitConfig(i + 151) = 0
            InitConfig(i + 152) = 0
            InitConfig(i + 153) = 0
            InitConfig(i + 154) = 20
            InitConfig(i + 155) = 8224
            InitConfig(i + 156) = 8224
            InitConfig(i + 157) = 8224
            InitConfig(i + 158) = 8224
            InitConfig(i + 159) = 8224
            InitConfig(i + 160) = 8224
            InitConfig(i + 161) = 8224
            InitConfig(i + 162) = 8224
            InitConfig(i + 163) = 8224
            InitConfig(i + 164) = 8224
            InitConfig(i + 165) = 0
            InitConfig(i + 166) = 0
            InitConfig(i + 167) = 0
            InitConfig(i + 168) = 0
            InitConfig(i + 169) = 20
            InitConfig(i + 170) = 8224
            InitConfig(i + 171) = 8224
            InitConfig(i + 172) = 8224
            InitConfig(i + 173) = 8224
            InitConfig(i + 174) = 8224
            InitConfig(i + 175) = 8224
            InitConfig(i + 176) = 8224
            InitConfig(i + 177) = 8224
            InitConfig(i + 178) = 8224
            InitConfig(i + 179) = 8224
        End If
        ' i becomes 684 (504 + 180).
        i = i + 180
        ' The first 20 slots form pairs. The first member of each pair is 0 in every branch, and
        ' only the second member depends on the model. HGM95 models other than HGM9560 and HGM9580
        ' take the inner Else.
        If InitValue(0).StartsWith("HGM95") Then
            If InitValue(0) = "HGM9560" Then
                ' For HGM9560, the second members at 685, 687, 689 and 691 are 44, 48, 46, 47, the
                ' same as for HGM9580. The two models first differ at 693, which is 31 here and 30
                ' for HGM9580. HGM9560 also sets 32 at 697 and 30 at 699, where HGM9580 has 0.
                InitConfig(i + 0) = 0
                InitConfig(i + 1) = 44
                InitConfig(i + 2) = 0
                InitConfig(i + 3) = 48
                InitConfig(i + 4) = 0
                InitConfig(i + 5) = 46
                InitConfig(i + 6) = 0
                InitConfig(i + 7) = 47
                InitConfig(i + 8) = 0
                InitConfig(i + 9) = 31
                InitConfig(i + 10) = 0
                InitConfig(i + 11) = 29
                InitConfig(i + 12) = 0
                InitConfig(i + 13) = 32
                InitConfig(i + 14) = 0
                InitConfig(i + 15) = 30
                InitConfig(i + 16) = 0
                InitConfig(i + 17) = 0
                InitConfig(i + 18) = 0
                InitConfig(i + 19) = 0
            ElseIf InitValue(0) = "HGM9580" Then
                InitConfig(i + 0) = 0
                InitConfig(i + 1) = 44
                InitConfig(i + 2) = 0
                InitConfig(i + 3) = 48
                InitConfig(i + 4) = 0
                InitConfig(i + 5) = 46
                InitConfig(i + 6) = 0
                InitConfig(i + 7) = 47
                InitConfig(i + 8) = 0
                InitConfig(i + 9) = 30
                InitConfig(i + 10) = 0
                InitConfig(i + 11) = 29
                InitConfig(i + 12) = 0
                InitConfig(i + 13) = 0
                InitConfig(i + 14) = 0
                InitConfig(i + 15) = 0
                InitConfig(i + 16) = 0
                InitConfig(i + 17) = 0
                InitConfig(i + 18) = 0
                InitConfig(i + 19) = 0
            Else
                ' The other HGM95 models share 44 and 48 at 685 and 687 but use 38 and 35 at 689
                ' and 691. They then have 30 and 29 at 693 and 695, and their pairs are zero from
                ' 697 on.
                InitConfig(i + 0) = 0
                InitConfig(i + 1) = 44
                InitConfig(i + 2) = 0
                InitConfig(i + 3) = 48
                InitConfig(i + 4) = 0
                InitConfig(i + 5) = 38
                InitConfig(i + 6) = 0
                InitConfig(i + 7) = 35
                InitConfig(i + 8) = 0
                InitConfig(i + 9) = 30
                InitConfig(i + 10) = 0
                InitConfig(i + 11) = 29
                InitConfig(i + 12) = 0
                InitConfig(i + 13) = 0
                InitConfig(i + 14) = 0
                InitConfig(i + 15) = 0
                InitConfig(i + 16) = 0
                InitConfig(i + 17) = 0
                InitConfig(i + 18) = 0
                InitConfig(i + 19) = 0
            End If
        Else
            ' Outside HGM95, the second members from 685 to 695 run 1, 35, 29, 31, 38, 48, and 697
            ' to 703 are zero. No model test here separates HGM9120 from the easYgen or HGM96
            ' names.
            InitConfig(i + 0) = 0
            InitConfig(i + 1) = 1
            InitConfig(i + 2) = 0
            InitConfig(i + 3) = 35
            InitConfig(i + 4) = 0
            InitConfig(i + 5) = 29
            InitConfig(i + 6) = 0
            InitConfig(i + 7) = 31
            InitConfig(i + 8) = 0
            InitConfig(i + 9) = 38
            InitConfig(i + 10) = 0
            InitConfig(i + 11) = 48
            InitConfig(i + 12) = 0
            InitConfig(i + 13) = 0
            InitConfig(i + 14) = 0
            InitConfig(i + 15) = 0
            InitConfig(i + 16) = 0
            InitConfig(i + 17) = 0
            InitConfig(i + 18) = 0
            InitConfig(i + 19) = 0
        End If
        ' From i + 20 on, the block holds a 2, then zeros up to i + 85, then 100 slots of 8224 up
        ' to i + 185. The advance of 186 counts all of them.
        InitConfig(i + 20) = 2
        InitConfig(i + 21) = 0
        InitConfig(i + 22) = 0
        InitConfig(i + 23) = 0
        InitConfig(i + 24) = 0
        InitConfig(i + 25) = 0
        InitConfig(i + 26) = 0
        InitConfig(i + 27) = 0
        InitConfig(i + 28) = 0
        InitConfig(i + 29) = 0
        InitConfig(i + 30) = 0
        InitConfig(i + 31) = 0
        InitConfig(i + 32) = 0
        InitConfig(i + 33) = 0
        InitConfig(i + 34) = 0
        InitConfig(i + 35) = 0
        InitConfig(i + 36) = 0
        InitConfig(i + 37) = 0
        InitConfig(i + 38) = 0
        InitConfig(i + 39) = 0
        InitConfig(i + 40) = 0
        InitConfig(i + 41) = 0
        InitConfig(i + 42) = 0
        InitConfig(i + 43) = 0
        InitConfig(i + 44) = 0
        InitConfig(i + 45) = 0
        InitConfig(i + 46) = 0
        InitConfig(i + 47) = 0
        InitConfig(i + 48) = 0
        InitConfig(i + 49) = 0
        InitConfig(i + 50) = 0
        InitConfig(i + 51) = 0
        InitConfig(i + 52) = 0
        InitConfig(i + 53) = 0
        InitConfig(i + 54) = 0
        InitConfig(i + 55) = 0
        InitConfig(i + 56) = 0
        InitConfig(i + 57) = 0
        InitConfig(i + 58) = 0
        InitConfig(i + 59) = 0
        InitConfig(i + 60) = 0
        InitConfig(i + 61) = 0
        InitConfig(i + 62) = 0
        InitConfig(i + 63) = 0
        InitConfig(i + 64) = 0
        InitConfig(i + 65) = 0
        InitConfig(i + 66) = 0
        InitConfig(i + 67) = 0
        InitConfig(i + 68) = 0
        InitConfig(i + 69) = 0
        InitConfig(i + 70) = 0
        InitConfig(i + 71) = 0
        InitConfig(i + 72) = 0
        InitConfig(i + 73) = 0
        InitConfig(i + 74) = 0
        InitConfig(i + 75) = 0
        InitConfig(i + 76) = 0
        InitConfig(i + 77) = 0
        InitConfig(i + 78) = 0
        InitConfig(i + 79) = 0
        InitConfig(i + 80) = 0
        InitConfig(i + 81) = 0
        InitConfig(i + 82) = 0
        InitConfig(i + 83) = 0
        InitConfig(i + 84) = 0
        InitConfig(i + 85) = 0
        ' The 100 slots of 8224 fill 770 to 869. The Delay Matrix begins immediately after, at
        ' 870, so any extra slot here shifts every record that follows.
        InitConfig(i + 86) = 8224
        InitConfig(i + 87) = 8224
        InitConfig(i + 88) = 8224
        InitConfig(i + 89) = 8224
        InitConfig(i + 90) = 8224
        InitConfig(i + 91) = 8224
        InitConfig(i + 92) = 8224
        InitConfig(i + 93) = 8224
        InitConfig(i + 94) = 8224
        InitConfig(i + 95) = 8224
        InitConfig(i + 96) = 8224
        InitConfig(i + 97) = 8224
        InitConfig(i + 98) = 8224
        InitConfig(i + 99) = 8224
        InitConfig(i + 100) = 8224
        InitConfig(i + 101) = 8224
        InitConfig(i + 102) = 8224
        InitConfig(i + 103) = 8224
        InitConfig(i + 104) = 8224
        InitConfig(i + 105) = 8224
        InitConfig(i + 106) = 8224
        InitConfig(i + 107) = 8224
        InitConfig(i + 108) = 8224
        InitConfig(i + 109) = 8224
        InitConfig(i + 110) = 8224
        InitConfig(i + 111) = 8224
        InitConfig(i + 112) = 8224
        InitConfig(i + 113) = 8224
        InitConfig(i + 114) = 8224
        InitConfig(i + 115) = 8224
        InitConfig(i + 116) = 8224
        InitConfig(i + 117) = 8224
        InitConfig(i + 118) = 8224
        InitConfig(i + 119) = 8224
        InitConfig(i + 120) = 8224
        InitConfig(i + 121) = 8224
        InitConfig(i + 122) = 8224
        InitConfig(i + 123) = 8224
        InitConfig(i + 124) = 8224
        InitConfig(i + 125) = 8224
        InitConfig(i + 126) = 8224
        InitConfig(i + 127) = 8224
        InitConfig(i + 128) = 8224
        InitConfig(i + 129) = 8224
        InitConfig(i + 130) = 8224
        InitConfig(i + 131) = 8224
        InitConfig(i + 132) = 8224
        InitConfig(i + 133) = 8224
        InitConfig(i + 134) = 8224
        InitConfig(i + 135) = 8224
        InitConfig(i + 136) = 8224
        InitConfig(i + 137) = 8224
        InitConfig(i + 138) = 8224
        InitConfig(i + 139) = 8224
        InitConfig(i + 140) = 8224
        InitConfig(i + 141) = 8224
        InitConfig(i + 142) = 8224
        InitConfig(i + 143) = 8224
        InitConfig(i + 144) = 8224
        InitConfig(i + 145) = 8224
        InitConfig(i + 146) = 8224
        InitConfig(i + 147) = 8224
        InitConfig(i + 148) = 8224
        InitConfig(i + 149) = 8224
        InitConfig(i + 150) = 8224
        InitConfig(i + 151) = 8224
        InitConfig(i + 152) = 8224
        InitConfig(i + 153) = 8224
        InitConfig(i + 154) = 8224
        InitConfig(i + 155) = 8224
        InitConfig(i + 156) = 8224
        InitConfig(i + 157) = 8224
        InitConfig(i + 158) = 8224
        InitConfig(i + 159) = 8224
        InitConfig(i + 160) = 8224
        InitConfig(i + 161) = 8224
        InitConfig(i + 162) = 8224
        InitConfig(i + 163) = 8224
        InitConfig(i + 164) = 8224
        InitConfig(i + 165) = 8224
        InitConfig(i + 166) = 8224
        InitConfig(i + 167) = 8224
        InitConfig(i + 168) = 8224
        InitConfig(i + 169) = 8224
        InitConfig(i + 170) = 8224
        InitConfig(i + 171) = 8224
        InitConfig(i + 172) = 8224
        InitConfig(i + 173) = 8224
        InitConfig(i + 174) = 8224
        InitConfig(i + 175) = 8224
        InitConfig(i + 176) = 8224
        InitConfig(i + 177) = 8224
        InitConfig(i + 178) = 8224
        InitConfig(i + 179) = 8224
        InitConfig(i + 180) = 8224
        InitConfig(i + 181) = 8224
        InitConfig(i + 182) = 8224
        InitConfig(i + 183) = 8224
        InitConfig(i + 184) = 8224
        InitConfig(i + 185) = 8224

        ' i becomes 870. The Delay Matrix is three identical ten-slot records, at 870, 880 and
        ' 890.
        i = i + 186
        ' Start of Delay Matrix
        InitConfig(i + 0) = 0
        ' Each Delay Matrix record reads 0, 0, 0, 230, 230, 500, 500, 1500, 500, 276. The three
        ' records are written out separately rather than in a loop, so a change to one record's
        ' values has to be repeated in the other two to keep them identical.
        InitConfig(i + 1) = 0
        InitConfig(i + 2) = 0
        InitConfig(i + 3) = 230
        InitConfig(i + 4) = 230
        InitConfig(i + 5) = 500
        InitConfig(i + 6) = 500
        InitConfig(i + 7) = 1500
        InitConfig(i + 8) = 500
        InitConfig(i + 9) = 276

        ' i becomes 880 for the second record.
        i = i + 10
        InitConfig(i + 0) = 0
        InitConfig(i + 1) = 0
        InitConfig(i + 2) = 0
        InitConfig(i + 3) = 230
        InitConfig(i + 4) = 230
        InitConfig(i + 5) = 500
        InitConfig(i + 6) = 500
        InitConfig(i + 7) = 1500
        InitConfig(i + 8) = 500
        InitConfig(i + 9) = 276

        ' i becomes 890 for the third record, which ends at 899.
        i = i + 10
        InitConfig(i + 0) = 0
        InitConfig(i + 1) = 0
        InitConfig(i + 2) = 0
        InitConfig(i + 3) = 230
        InitConfig(i + 4) = 230
        InitConfig(i + 5) = 500
        InitConfig(i + 6) = 500
        InitConfig(i + 7) = 1500
        InitConfig(i + 8) = 500
        InitConfig(i + 9) = 276

        ' i becomes 900, just after the third Delay Matrix record.
        i = i + 10
        ' After 0 at 900, the block is six triples of 0, a value and 1. They start at 901, 904,
        ' 907, 910, 913 and 916, with the values 20, 60, 95, 105, 95, 105. The last 1 lands at
        ' 918, which is why the advance is 19.
        InitConfig(i + 0) = 0
        InitConfig(i + 1) = 0
        InitConfig(i + 2) = 20
        InitConfig(i + 3) = 1
        InitConfig(i + 4) = 0
        InitConfig(i + 5) = 60
        InitConfig(i + 6) = 1
        InitConfig(i + 7) = 0
        InitConfig(i + 8) = 95
        InitConfig(i + 9) = 1
        InitConfig(i + 10) = 0
        InitConfig(i + 11) = 105
        InitConfig(i + 12) = 1
        InitConfig(i + 13) = 0
        InitConfig(i + 14) = 95
        InitConfig(i + 15) = 1
        InitConfig(i + 16) = 0
        InitConfig(i + 17) = 105
        InitConfig(i + 18) = 1

        ' i becomes 919 (900 + 19).
        i = i + 19
        ' Slots 919 to 924 are 0, 20, 15, 5, 0, 0 for every model.
        InitConfig(i + 0) = 0
        InitConfig(i + 1) = 20
        InitConfig(i + 2) = 15
        InitConfig(i + 3) = 5
        InitConfig(i + 4) = 0
        InitConfig(i + 5) = 0
        ' Only the four easYgen names are tested here. Unlike the model check for the block at
        ' 116, a name starting with HGM96 gets 20, 15, 5 like every other model.
        If InitValue(0) = "easYgen-1800" Or _
           InitValue(0) = "easYgen-800" Or _
           InitValue(0) = "easYgen-700" Or _
           InitValue(0) = "easYgen-1700" Then
            ' For an easYgen name, slots 925 to 928 become 10, 1, 500, 0. Any other name gets 20,
            ' 15, 5, 0, so for those models the run 20, 15, 5 appears three times in this block:
            ' at 920, 925 and 930. Because Or evaluates all four comparisons, the order of the
            ' names has no effect.
            InitConfig(i + 6) = 10
            InitConfig(i + 7) = 1
            InitConfig(i + 8) = 500
            InitConfig(i + 9) = 0
        Else
            InitConfig(i + 6) = 20
            InitConfig(i + 7) = 15
            InitConfig(i + 8) = 5
            InitConfig(i + 9) = 0
        End If
        ' Slots 929 to 933 are 0, 20, 15, 5, 3 for every model. Slot 933 is the last slot of the
        ' block.
        InitConfig(i + 10) = 0
        InitConfig(i + 11) = 20
        InitConfig(i + 12) = 15
        InitConfig(i + 13) = 5
        InitConfig(i + 14) = 3
        ' i becomes 934 (919 + 15).
        i = i + 15
        ' This 24-slot block runs from 934 to 957. It starts with 1, then 37 in six slots from 935
        ' to 940. Four groups of four values follow, from 941 to 956, and a closing 0 sits at 957.
        ' No slot here depends on the model.
        InitConfig(i + 0) = 1
        InitConfig(i + 1) = 37
        InitConfig(i + 2) = 37
        InitConfig(i + 3) = 37
        InitConfig(i + 4) = 37
        InitConfig(i + 5) = 37
        InitConfig(i + 6) = 37
        InitConfig(i + 7) = 192
        InitConfig(i + 8) = 168
        InitConfig(i + 9) = 0
        InitConfig(i + 10) = 144
        InitConfig(i + 11) = 255
        InitConfig(i + 12) = 255
        InitConfig(i + 13) = 255
        InitConfig(i + 14) = 0
        InitConfig(i + 15) = 192
        InitConfig(i + 16) = 168
        InitConfig(i + 17) = 0
        InitConfig(i + 18) = 1
        InitConfig(i + 19) = 192
        InitConfig(i + 20) = 168
        InitConfig(i + 21) = 0
        InitConfig(i + 22) = 1
        InitConfig(i + 23) = 0

        ' i becomes 958 (934 + 24).
        i = i + 24
        InitConfig(i + 0) = 30
        InitConfig(i + 1) = 3
        InitConfig(i + 2) = 2
        InitConfig(i + 3) = 1
        InitConfig(i + 4) = 10
        InitConfig(i + 5) = 10
        InitConfig(i + 6) = 1
        InitConfig(i + 7) = 0

        ' Slots 966 to 971 and 974 to 979 both read 20, 0, 20, 20, 20, 20. They differ only in the
        ' two slots that follow: 2, 0 at 972 and 973, against 10, 10 at 980 and 981.
        InitConfig(i + 8) = 20
        InitConfig(i + 9) = 0
        InitConfig(i + 10) = 20
        InitConfig(i + 11) = 20
        InitConfig(i + 12) = 20
        InitConfig(i + 13) = 20
        InitConfig(i + 14) = 2
        InitConfig(i + 15) = 0

        InitConfig(i + 16) = 20
        InitConfig(i + 17) = 0
        InitConfig(i + 18) = 20
        InitConfig(i + 19) = 20
        InitConfig(i + 20) = 20
        InitConfig(i + 21) = 20
        InitConfig(i + 22) = 10
        InitConfig(i + 23) = 10

        ' Slots 982 to 993 repeat the group 20, 120, 10, 10 three times. A partial fourth group,
        ' 20, 120, sits at 994 and 995, and is followed by 1, 1.
        InitConfig(i + 24) = 20
        InitConfig(i + 25) = 120
        InitConfig(i + 26) = 10
        InitConfig(i + 27) = 10
        InitConfig(i + 28) = 20
        InitConfig(i + 29) = 120
        InitConfig(i + 30) = 10
        InitConfig(i + 31) = 10

        InitConfig(i + 32) = 20
        InitConfig(i + 33) = 120
        InitConfig(i + 34) = 10
        InitConfig(i + 35) = 10
        InitConfig(i + 36) = 20
        InitConfig(i + 37) = 120
        InitConfig(i + 38) = 1
        InitConfig(i + 39) = 1
        InitConfig(i + 40) = 10
        InitConfig(i + 41) = 0
        InitConfig(i + 42) = 1
        InitConfig(i + 43) = 30
        InitConfig(i + 44) = 600
        InitConfig(i + 45) = 0

        InitConfig(i + 46) = 1
        InitConfig(i + 47) = 80
        InitConfig(i + 48) = 50
        InitConfig(i + 49) = 2
        InitConfig(i + 50) = 1
        InitConfig(i + 51) = 0
        InitConfig(i + 52) = 300
        InitConfig(i + 53) = 0

        InitConfig(i + 54) = 80
        InitConfig(i + 55) = 20
        InitConfig(i + 56) = 0
        InitConfig(i + 57) = 10
        InitConfig(i + 58) = 1
        InitConfig(i + 59) = 1
        InitConfig(i + 60) = 0
        InitConfig(i + 61) = 276

        InitConfig(i + 62) = 210
        InitConfig(i + 63) = 500
        InitConfig(i + 64) = 345
        InitConfig(i + 65) = 258
        InitConfig(i + 66) = 85
        InitConfig(i + 67) = 0
        InitConfig(i + 68) = 100
        InitConfig(i + 69) = 0

        InitConfig(i + 70) = 1
        InitConfig(i + 71) = 0
        InitConfig(i + 72) = 90
        InitConfig(i + 73) = 5
        InitConfig(i + 74) = 100
        InitConfig(i + 75) = 1
        InitConfig(i + 76) = 0
        InitConfig(i + 77) = 50

        InitConfig(i + 78) = 5
        InitConfig(i + 79) = 3
        ' Slots 1038 to 1040 hold 1000, 1000, 0. The next slot written after these is 1044.
        InitConfig(i + 80) = 1000
        InitConfig(i + 81) = 1000
        InitConfig(i + 82) = 0
        ' These writes are out of order and not contiguous. Offsets i + 83 to i + 85 (1041 to
        ' 1043) and i + 88 to i + 99 (1046 to 1057) receive nothing and keep the default left by
        ' ReDim. The advance of 104 below still counts them.
        InitConfig(i + 100) = 1
        InitConfig(i + 101) = 120
        InitConfig(i + 102) = 1
        InitConfig(i + 103) = 0
        ' Slots 1044 and 1045 are written after 1058 to 1061. The order of these writes has no
        ' effect, because each of them targets a different index.
        InitConfig(i + 86) = 2
        InitConfig(i + 87) = 2

        ' i becomes 1062 (958 + 104). The advance covers the gap slots above as well as the
        ' written ones.
        i = i + 104
        ' Counter
        InitConfig(i + 0) = 500
        ' The Counter covers 1062 to 1067: 500, 500, 1, 20, 1, 0.
        InitConfig(i + 1) = 500
        InitConfig(i + 2) = 1
        InitConfig(i + 3) = 20
        InitConfig(i + 4) = 1
        InitConfig(i + 5) = 0

        ' i becomes 1068 (1062 + 6).
        i = i + 6
        ' Limit
        InitConfig(i + 0) = 1
        ' The Limit area holds two 43-slot records, at 1068 and 1111, and four trailing slots from
        ' 1154 to 1157. Each record begins 1, 7, 0, 1, 98, 3, as the record at 277 does. Its
        ' record offsets 6 to 9, however, are 0, 10, 5, 1, where the record at 277 has 0, 0, 0, 1.
        InitConfig(i + 1) = 7
        InitConfig(i + 2) = 0
        InitConfig(i + 3) = 1
        InitConfig(i + 4) = 98
        InitConfig(i + 5) = 3

        InitConfig(i + 6) = 0
        InitConfig(i + 7) = 10
        InitConfig(i + 8) = 5
        InitConfig(i + 9) = 1

        InitConfig(i + 10) = 95
        InitConfig(i + 11) = 93
        InitConfig(i + 12) = 5
        InitConfig(i + 13) = 0
        InitConfig(i + 14) = 70
        InitConfig(i + 15) = 75
        InitConfig(i + 16) = 5
        InitConfig(i + 17) = 0
        InitConfig(i + 18) = 21
        InitConfig(i + 19) = 28
        InitConfig(i + 20) = 39
        InitConfig(i + 21) = 56
        InitConfig(i + 22) = 116
        InitConfig(i + 23) = 258
        InitConfig(i + 24) = 300
        InitConfig(i + 25) = 140
        InitConfig(i + 26) = 110
        InitConfig(i + 27) = 100
        InitConfig(i + 28) = 90
        InitConfig(i + 29) = 80
        InitConfig(i + 30) = 60
        InitConfig(i + 31) = 40
        InitConfig(i + 32) = 20
        InitConfig(i + 33) = 8224
        InitConfig(i + 34) = 8224
        InitConfig(i + 35) = 8224
        InitConfig(i + 36) = 8224
        InitConfig(i + 37) = 8224
        InitConfig(i + 38) = 8224
        InitConfig(i + 39) = 8224
        InitConfig(i + 40) = 8224
        InitConfig(i + 41) = 8224
        InitConfig(i + 42) = 8224

        ' The second Limit record, 1111 to 1153, repeats the first slot for slot. The two must be
        ' edited together to stay identical.
        InitConfig(i + 43) = 1
        InitConfig(i + 44) = 7
        InitConfig(i + 45) = 0
        InitConfig(i + 46) = 1
        InitConfig(i + 47) = 98
        InitConfig(i + 48) = 3
        InitConfig(i + 49) = 0

        InitConfig(i + 50) = 10
        InitConfig(i + 51) = 5
        InitConfig(i + 52) = 1

        InitConfig(i + 53) = 95
        InitConfig(i + 54) = 93
        InitConfig(i + 55) = 5
        InitConfig(i + 56) = 0
        InitConfig(i + 57) = 70
        InitConfig(i + 58) = 75
        InitConfig(i + 59) = 5
        InitConfig(i + 60) = 0
        InitConfig(i + 61) = 21
        InitConfig(i + 62) = 28
        InitConfig(i + 63) = 39
        InitConfig(i + 64) = 56
        InitConfig(i + 65) = 116
        InitConfig(i + 66) = 258
        InitConfig(i + 67) = 300
        InitConfig(i + 68) = 140
        InitConfig(i + 69) = 110
        InitConfig(i + 70) = 100
        InitConfig(i + 71) = 90
        InitConfig(i + 72) = 80
        InitConfig(i + 73) = 60
        InitConfig(i + 74) = 40
        InitConfig(i + 75) = 20
        InitConfig(i + 76) = 8224
        InitConfig(i + 77) = 8224
        InitConfig(i + 78) = 8224
        InitConfig(i + 79) = 8224
        InitConfig(i + 80) = 8224
        InitConfig(i + 81) = 8224
        InitConfig(i + 82) = 8224
        InitConfig(i + 83) = 8224
        InitConfig(i + 84) = 8224
        InitConfig(i + 85) = 8224

        ' Slots 1154 to 1157 are 0, 0, 10, 10. They are the last of the 90 slots the advance below
        ' covers.
        InitConfig(i + 86) = 0
        InitConfig(i + 87) = 0
        InitConfig(i + 88) = 10
        InitConfig(i + 89) = 10
        ' i becomes 1158 (1068 + 90).
        i = i + 90
        ' Block 1158 to 1190 starts with 0, 0, 0, 1, 30. Next comes 32 in twenty consecutive
        ' slots, from 1163 to 1182, and then 13, 0, 30, 30, 5, 3, 3, 2 from 1183 to 1190.
        InitConfig(i + 0) = 0
        InitConfig(i + 1) = 0
        InitConfig(i + 2) = 0
        InitConfig(i + 3) = 1
        InitConfig(i + 4) = 30
        InitConfig(i + 5) = 32
        InitConfig(i + 6) = 32
        InitConfig(i + 7) = 32
        InitConfig(i + 8) = 32
        InitConfig(i + 9) = 32
        InitConfig(i + 10) = 32
        InitConfig(i + 11) = 32

        InitConfig(i + 12) = 32
        InitConfig(i + 13) = 32
        InitConfig(i + 14) = 32
        InitConfig(i + 15) = 32
        InitConfig(i + 16) = 32
        InitConfig(i + 17) = 32
        InitConfig(i + 18) = 32
        InitConfig(i + 19) = 32

        InitConfig(i + 20) = 32
        InitConfig(i + 21) = 32
        InitConfig(i + 22) = 32
        InitConfig(i + 23) = 32
        InitConfig(i + 24) = 32
        InitConfig(i + 25) = 13
        InitConfig(i + 26) = 0

        InitConfig(i + 27) = 30
        InitConfig(i + 28) = 30
        InitConfig(i + 29) = 5
        InitConfig(i + 30) = 3

        InitConfig(i + 31) = 3
        InitConfig(i + 32) = 2
        ' i becomes 1191. The block above spans i + 0 to i + 32.
        i = i + 33
        ' This block is 64 zeros, covering 1191 to 1254.
        InitConfig(i + 0) = 0
        InitConfig(i + 1) = 0
        InitConfig(i + 2) = 0
        InitConfig(i + 3) = 0
        InitConfig(i + 4) = 0
        InitConfig(i + 5) = 0
        InitConfig(i + 6) = 0
        InitConfig(i + 7) = 0
        InitConfig(i + 8) = 0
        InitConfig(i + 9) = 0
        InitConfig(i + 10) = 0
        InitConfig(i + 11) = 0
        InitConfig(i + 12) = 0
        InitConfig(i + 13) = 0
        InitConfig(i + 14) = 0
        InitConfig(i + 15) = 0
        InitConfig(i + 16) = 0
        InitConfig(i + 17) = 0
        InitConfig(i + 18) = 0
        InitConfig(i + 19) = 0
        InitConfig(i + 20) = 0
        InitConfig(i + 21) = 0
        InitConfig(i + 22) = 0
        InitConfig(i + 23) = 0
        InitConfig(i + 24) = 0
        InitConfig(i + 25) = 0
        InitConfig(i + 26) = 0
        InitConfig(i + 27) = 0
        InitConfig(i + 28) = 0
        InitConfig(i + 29) = 0
        InitConfig(i + 30) = 0
        InitConfig(i + 31) = 0
        InitConfig(i + 32) = 0
        InitConfig(i + 33) = 0
        InitConfig(i + 34) = 0
        InitConfig(i + 35) = 0
        InitConfig(i + 36) = 0
        InitConfig(i + 37) = 0
        InitConfig(i + 38) = 0
        InitConfig(i + 39) = 0
        InitConfig(i + 40) = 0
        InitConfig(i + 41) = 0
        InitConfig(i + 42) = 0
        InitConfig(i + 43) = 0
        InitConfig(i + 44) = 0
        InitConfig(i + 45) = 0
        InitConfig(i + 46) = 0
        InitConfig(i + 47) = 0
        InitConfig(i + 48) = 0
        InitConfig(i + 49) = 0
        InitConfig(i + 50) = 0
        InitConfig(i + 51) = 0
        InitConfig(i + 52) = 0
        InitConfig(i + 53) = 0
        InitConfig(i + 54) = 0
        InitConfig(i + 55) = 0
        InitConfig(i + 56) = 0
        InitConfig(i + 57) = 0
        InitConfig(i + 58) = 0
        InitConfig(i + 59) = 0
        InitConfig(i + 60) = 0
        InitConfig(i + 61) = 0
        InitConfig(i + 62) = 0
        InitConfig(i + 63) = 0

        ' i becomes 1255 (1191 + 64), the first slot after the run of zeros.
        i = i + 64
        ' This block is three 20-slot records: 0, 30, 0, 10, 0, 2, four zeros, then ten slots of
        ' 8224. Three times 20 gives the advance of 60.
        InitConfig(i + 0) = 0
        ' The three records start at 1255, 1275 and 1295. The last 8224 lands on 1314, just before
        ' the next block at 1315.
        InitConfig(i + 1) = 30
        InitConfig(i + 2) = 0
        InitConfig(i + 3) = 10
        InitConfig(i + 4) = 0
        InitConfig(i + 5) = 2
        InitConfig(i + 6) = 0
        InitConfig(i + 7) = 0
        InitConfig(i + 8) = 0
        InitConfig(i + 9) = 0
        InitConfig(i + 10) = 8224
        InitConfig(i + 11) = 8224
        InitConfig(i + 12) = 8224
        InitConfig(i + 13) = 8224
        InitConfig(i + 14) = 8224
        InitConfig(i + 15) = 8224
        InitConfig(i + 16) = 8224
        InitConfig(i + 17) = 8224
        InitConfig(i + 18) = 8224
        InitConfig(i + 19) = 8224

        InitConfig(i + 20) = 0
        InitConfig(i + 21) = 30
        InitConfig(i + 22) = 0
        InitConfig(i + 23) = 10
        InitConfig(i + 24) = 0
        InitConfig(i + 25) = 2
        InitConfig(i + 26) = 0
        InitConfig(i + 27) = 0
        InitConfig(i + 28) = 0
        InitConfig(i + 29) = 0
        InitConfig(i + 30) = 8224
        InitConfig(i + 31) = 8224
        InitConfig(i + 32) = 8224
        InitConfig(i + 33) = 8224
        InitConfig(i + 34) = 8224
        InitConfig(i + 35) = 8224
        InitConfig(i + 36) = 8224
        InitConfig(i + 37) = 8224
        InitConfig(i + 38) = 8224
        InitConfig(i + 39) = 8224

        InitConfig(i + 40) = 0
        InitConfig(i + 41) = 30
        InitConfig(i + 42) = 0
        InitConfig(i + 43) = 10
        InitConfig(i + 44) = 0
        InitConfig(i + 45) = 2
        InitConfig(i + 46) = 0
        InitConfig(i + 47) = 0
        InitConfig(i + 48) = 0
        InitConfig(i + 49) = 0
        InitConfig(i + 50) = 8224
        InitConfig(i + 51) = 8224
        InitConfig(i + 52) = 8224
        InitConfig(i + 53) = 8224
        InitConfig(i + 54) = 8224
        InitConfig(i + 55) = 8224
        InitConfig(i + 56) = 8224
        InitConfig(i + 57) = 8224
        InitConfig(i + 58) = 8224
        InitConfig(i + 59) = 8224

        ' i becomes 1315 (1255 + 60).
        i = i + 60
        InitConfig(i + 0) = 0
        ' Slots 1315 and 1316 are the two header slots before the sixteen input records.
        InitConfig(i + 1) = 0
        ' The counter is declared outside the loop header, so after Next it holds 16. Nothing
        ' below reads it.
        Dim inputIO_Loop As Integer
        ' This loop writes sixteen records of 15 slots each, starting at i + 2. Each record holds
        ' 0, 0, 3, 4, 20 and then ten slots of 8224. The last record ends at i + 2 + 15 × 15 + 14
        ' = i + 241. The two header slots plus 240 record slots give the advance of 242 below.
        ' Changing the record length or the count means changing both the multiplier and that
        ' advance.
        For inputIO_Loop = 0 To 15
            ' For inputIO_Loop = 0 the record fills 1317 to 1331. For 15 it fills 1542 to 1556,
            ' the slot just before 1557, where the output table begins.
            InitConfig(i + 2 + inputIO_Loop * 15) = 0
            InitConfig(i + 3 + inputIO_Loop * 15) = 0
            InitConfig(i + 4 + inputIO_Loop * 15) = 3
            InitConfig(i + 5 + inputIO_Loop * 15) = 4
            InitConfig(i + 6 + inputIO_Loop * 15) = 20
            InitConfig(i + 7 + inputIO_Loop * 15) = 8224
            InitConfig(i + 8 + inputIO_Loop * 15) = 8224
            InitConfig(i + 9 + inputIO_Loop * 15) = 8224
            InitConfig(i + 10 + inputIO_Loop * 15) = 8224
            InitConfig(i + 11 + inputIO_Loop * 15) = 8224
            InitConfig(i + 12 + inputIO_Loop * 15) = 8224
            InitConfig(i + 13 + inputIO_Loop * 15) = 8224
            InitConfig(i + 14 + inputIO_Loop * 15) = 8224
            InitConfig(i + 15 + inputIO_Loop * 15) = 8224
            InitConfig(i + 16 + inputIO_Loop * 15) = 8224
        Next

        ' i becomes 1557 (1315 + 242).
        i = i + 242
        InitConfig(i + 0) = 0
        ' Header slots 1557 and 1558 come before the sixteen pairs.
        InitConfig(i + 1) = 0
        Dim outputIO_Loop As Integer
        ' Sixteen pairs follow the two header slots. The last slot written is i + 2 + 30 + 1 = i +
        ' 33, so the advance is 34.
        For outputIO_Loop = 0 To 15
            ' For outputIO_Loop = 0 the pair is 1559 and 1560, and for 15 it is 1589 and 1590.
            ' Every slot of this table, headers included, is 0.
            InitConfig(i + 2 + outputIO_Loop * 2) = 0
            InitConfig(i + 3 + outputIO_Loop * 2) = 0
        Next
        ' i becomes 1591 (1557 + 34).
        i = i + 34
        '-----------------------------------------------------------------
        'Start of switch logic

        InitConfig(i + 0) = 0
        ' The channel 1 header is 1591 to 1597: four zeros, then 600, 550, 5. Channel 2 writes the
        ' same seven values at 2029 to 2035.
        InitConfig(i + 1) = 0
        InitConfig(i + 2) = 0
        InitConfig(i + 3) = 0
        InitConfig(i + 4) = 600
        InitConfig(i + 5) = 550
        InitConfig(i + 6) = 5
        'Lining1
        Dim AA_ReadConfig As Integer
        ' Each pass fills a 43-slot record. Offsets i + 8 to i + 50 of record k are moved 43 × k
        ' further on. The tenth record therefore ends at i + 50 + 387 = i + 437, which gives the
        ' advance of 438. Slot i + 7 is not written and keeps its ReDim default.
        For AA_ReadConfig = 0 To 9
            ' For AA_ReadConfig = 0 the record fills 1599 to 1641. For 9 it starts at 1599 + 387 =
            ' 1986 and ends at 2028, one slot below the channel 2 base. Each record has the same
            ' layout as the two records at 418 and 461, so those values would also have to change
            ' if the switch record default does.
            InitConfig(i + 8 + (43 * AA_ReadConfig)) = 0

            InitConfig(i + 9 + (43 * AA_ReadConfig)) = 0
            InitConfig(i + 10 + (43 * AA_ReadConfig)) = 0
            InitConfig(i + 11 + (43 * AA_ReadConfig)) = 0
            InitConfig(i + 12 + (43 * AA_ReadConfig)) = 100
            InitConfig(i + 13 + (43 * AA_ReadConfig)) = 5
            InitConfig(i + 14 + (43 * AA_ReadConfig)) = 0
            InitConfig(i + 15 + (43 * AA_ReadConfig)) = 10
            InitConfig(i + 16 + (43 * AA_ReadConfig)) = 5
            InitConfig(i + 17 + (43 * AA_ReadConfig)) = 0

            InitConfig(i + 18 + (43 * AA_ReadConfig)) = 90
            InitConfig(i + 19 + (43 * AA_ReadConfig)) = 80
            InitConfig(i + 20 + (43 * AA_ReadConfig)) = 5
            InitConfig(i + 21 + (43 * AA_ReadConfig)) = 0
            InitConfig(i + 22 + (43 * AA_ReadConfig)) = 20
            InitConfig(i + 23 + (43 * AA_ReadConfig)) = 30
            InitConfig(i + 24 + (43 * AA_ReadConfig)) = 5
            InitConfig(i + 25 + (43 * AA_ReadConfig)) = 0

            ' Offsets i + 26 to i + 40 of each pass hold the fifteen-value run, at record offset
            ' 18. In channel 1's first record that run lands at 1617 to 1631.
            InitConfig(i + 26 + (43 * AA_ReadConfig)) = 21
            InitConfig(i + 27 + (43 * AA_ReadConfig)) = 28
            InitConfig(i + 28 + (43 * AA_ReadConfig)) = 39
            InitConfig(i + 29 + (43 * AA_ReadConfig)) = 56
            InitConfig(i + 30 + (43 * AA_ReadConfig)) = 116
            InitConfig(i + 31 + (43 * AA_ReadConfig)) = 258
            InitConfig(i + 32 + (43 * AA_ReadConfig)) = 300
            InitConfig(i + 33 + (43 * AA_ReadConfig)) = 140

            InitConfig(i + 34 + (43 * AA_ReadConfig)) = 110
            InitConfig(i + 35 + (43 * AA_ReadConfig)) = 100
            InitConfig(i + 36 + (43 * AA_ReadConfig)) = 90
            InitConfig(i + 37 + (43 * AA_ReadConfig)) = 80
            InitConfig(i + 38 + (43 * AA_ReadConfig)) = 60
            InitConfig(i + 39 + (43 * AA_ReadConfig)) = 40
            InitConfig(i + 40 + (43 * AA_ReadConfig)) = 20
            InitConfig(i + 41 + (43 * AA_ReadConfig)) = 8224

            InitConfig(i + 42 + (43 * AA_ReadConfig)) = 8224
            InitConfig(i + 43 + (43 * AA_ReadConfig)) = 8224
            InitConfig(i + 44 + (43 * AA_ReadConfig)) = 8224
            InitConfig(i + 45 + (43 * AA_ReadConfig)) = 8224
            InitConfig(i + 46 + (43 * AA_ReadConfig)) = 8224
            InitConfig(i + 47 + (43 * AA_ReadConfig)) = 8224
            InitConfig(i + 48 + (43 * AA_ReadConfig)) = 8224
            InitConfig(i + 49 + (43 * AA_ReadConfig)) = 8224
            InitConfig(i + 50 + (43 * AA_ReadConfig)) = 8224

        Next
        ' i becomes 2029 (1591 + 438), the start of the channel 2 block.
        i = i + 438

        ' Channel 2 (Switch 2)
        '-----------------------------------------------------------------
        InitConfig(i + 0) = 0
        ' Channel 2 repeats channel 1's header and records value for value. Only the base differs,
        ' 2029 instead of 1591, so a change to the record layout must be made in both loops.
        InitConfig(i + 1) = 0
        InitConfig(i + 2) = 0
        InitConfig(i + 3) = 0
        InitConfig(i + 4) = 600
        InitConfig(i + 5) = 550
        InitConfig(i + 6) = 5
        ' Here i is 2029, so this loop writes 2037 to 2466 (the last slot is i + 50 + 43 × 9).
        ' That ends one slot below 2467, which is set by absolute index near the top. The tables
        ' written after this loop also start at the absolute index 2471. If a block above grows,
        ' or its advance changes, this loop overwrites 2467 to 2470, and its own last slots are
        ' then overwritten by the tables that follow. The running offset must keep landing on 2029
        ' here.
        For AA_ReadConfig = 0 To 9
            ' Record k of channel 2 starts at 2037 + 43 × k. The first record is 2037 to 2079, and
            ' the last, k = 9, is 2424 to 2466. Slot 2036, at i + 7, stays unwritten, as 1598 does
            ' in channel 1.
            InitConfig(i + 8 + (43 * AA_ReadConfig)) = 0

            InitConfig(i + 9 + (43 * AA_ReadConfig)) = 0
            InitConfig(i + 10 + (43 * AA_ReadConfig)) = 0
            InitConfig(i + 11 + (43 * AA_ReadConfig)) = 0
            InitConfig(i + 12 + (43 * AA_ReadConfig)) = 100
            InitConfig(i + 13 + (43 * AA_ReadConfig)) = 5
            InitConfig(i + 14 + (43 * AA_ReadConfig)) = 0
            InitConfig(i + 15 + (43 * AA_ReadConfig)) = 10
            InitConfig(i + 16 + (43 * AA_ReadConfig)) = 5
            InitConfig(i + 17 + (43 * AA_ReadConfig)) = 0

            InitConfig(i + 18 + (43 * AA_ReadConfig)) = 90
            InitConfig(i + 19 + (43 * AA_ReadConfig)) = 80
            InitConfig(i + 20 + (43 * AA_ReadConfig)) = 5
            InitConfig(i + 21 + (43 * AA_ReadConfig)) = 0
            InitConfig(i + 22 + (43 * AA_ReadConfig)) = 20
            InitConfig(i + 23 + (43 * AA_ReadConfig)) = 30
            InitConfig(i + 24 + (43 * AA_ReadConfig)) = 5
            InitConfig(i + 25 + (43 * AA_ReadConfig)) = 0

            InitConfig(i + 26 + (43 * AA_ReadConfig)) = 21
            InitConfig(i + 27 + (43 * AA_ReadConfig)) = 28
            InitConfig(i + 28 + (43 * AA_ReadConfig)) = 39
            InitConfig(i + 29 + (43 * AA_ReadConfig)) = 56
            InitConfig(i + 30 + (43 * AA_ReadConfig)) = 116
            InitConfig(i + 31 + (43 * AA_ReadConfig)) = 258
            InitConfig(i + 32 + (43 * AA_ReadConfig)) = 300
            InitConfig(i + 33 + (43 * AA_ReadConfig)) = 140

            InitConfig(i + 34 + (43 * AA_ReadConfig)) = 110
            InitConfig(i + 35 + (43 * AA_ReadConfig)) = 100
            InitConfig(i + 36 + (43 * AA_ReadConfig)) = 90
            InitConfig(i + 37 + (43 * AA_ReadConfig)) = 80
            InitConfig(i + 38 + (43 * AA_ReadConfig)) = 60
            InitConfig(i + 39 + (43 * AA_ReadConfig)) = 40
            InitConfig(i + 40 + (43 * AA_ReadConfig)) = 20
            InitConfig(i + 41 + (43 * AA_ReadConfig)) = 8224

            InitConfig(i + 42 + (43 * AA_ReadConfig)) = 8224
            InitConfig(i + 43 + (43 * AA_ReadConfig)) = 8224
            InitConfig(i + 44 + (43 * AA_ReadConfig)) = 8224
            InitConfig(i + 45 + (43 * AA_ReadConfig)) = 8224
            InitConfig(i + 46 + (43 * AA_ReadConfig)) = 8224
            InitConfig(i + 47 + (43 * AA_ReadConfig)) = 8224
            InitConfig(i + 48 + (43 * AA_ReadConfig)) = 8224
            InitConfig(i + 49 + (43 * AA_ReadConfig)) = 8224
            InitConfig(i + 50 + (43 * AA_ReadConfig)) = 8224

        Next

        ' These header slots hold 0, 0, 1 at 2471 to 2473. Together with 2467 to 2470, set near
        ' the top, every index from 2467 to 2704 is written by absolute number rather than through
        ' i.
        InitConfig(2471) = 0
        InitConfig(2472) = 0
        InitConfig(2473) = 1
        ' Sixteen groups of four starting at 2474 end at 2474 + 60 + 3 = 2537, directly before the
        ' next header at 2538. With its three header slots, 2471 to 2473, this table spans 67
        ' slots.
        For AA_ReadConfig = 0 To 15

            ' For AA_ReadConfig = 0 the group is 2474 to 2477. For 15 it is 2534 to 2537.
            InitConfig(2474 + (4 * AA_ReadConfig)) = 0
            InitConfig(2475 + (4 * AA_ReadConfig)) = 0
            InitConfig(2476 + (4 * AA_ReadConfig)) = 0
            InitConfig(2477 + (4 * AA_ReadConfig)) = 0
        Next

        ' This table has the same shape as the one above: three header slots holding 0, 0, 1, then
        ' sixteen groups of four, from 2541 to 2604.
        InitConfig(2538) = 0
        InitConfig(2539) = 0
        InitConfig(2540) = 1
        For AA_ReadConfig = 0 To 15

            ' Group 0 is 2541 to 2544, and group 15 is 2601 to 2604, just below 2605, where the
            ' closing loop begins.
            InitConfig(2541 + (4 * AA_ReadConfig)) = 0
            InitConfig(2542 + (4 * AA_ReadConfig)) = 0
            InitConfig(2543 + (4 * AA_ReadConfig)) = 0
            InitConfig(2544 + (4 * AA_ReadConfig)) = 0
        Next

        ' This loop fills 2605 to 2704, the last index ReDim allows. A count above 100 would throw
        ' IndexOutOfRangeException.
        For AA_ReadConfig = 0 To 99
            ' AA_ReadConfig = 0 writes 2605 and AA_ReadConfig = 99 writes 2704. The name after
            ' Next is only checked against the loop's counter and does not change how the loop
            ' runs.
            InitConfig(2605 + AA_ReadConfig) = 0
        Next AA_ReadConfig

    End Sub

End Module
