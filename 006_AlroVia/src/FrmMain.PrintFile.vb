Partial Class FrmMain
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Writes the loaded configuration as name=value lines to a temp file, in the language chosen
    ''' by InitValue(1), and then prints that file. Config indices are mapped to print slots, so
    ''' only selected parameters appear, in index order.
    ''' </summary>
    Private Sub printButton_Click()
        ' Declared outside both Try blocks so the writing block and its Catch share one variable;
        ' it carries the number from FreeFile through every Print call to FileClose.
        Dim FNum As Integer
        ' Holds the line for the current index. Each path first builds the raw name=value form and
        ' then, for decoded indices, overwrites it, so whatever was assigned last before the store
        ' is what gets printed.
        Dim file_line As String
        ' 501 slots, 0 to 500. The main loops fill slots up to 272, and the model-specific blocks
        ' below start at 500. Unused slots stay Nothing and are not written.
        Dim Temp_file_line(500) As String
        ' Config index shared by the three language loops and the extra model block; each For loop
        ' sets it afresh, so the starting value of 0 is not relied on.
        Dim i As Integer = 0
        ' Walks the slot array from 0 to its final upper bound, which is 500, 507 or 637 depending
        ' on which model block, if any, has resized it.
        Dim loop1 As Integer
        ' Print slot for the current index. The file is written in slot order, so the range tables
        ' below decide where each parameter appears in the output, not its config index.
        Dim n As Integer

        '打印控制器配置SAVE文件到文本文件
        Try
            ' FreeFile returns an unused file number. The Catch block closes the same number.
            FNum = FreeFile()
            ' OpenMode.Output truncates the file, so each print starts from an empty temp file
            ' with a fixed name in the startup folder.
            FileOpen(FNum, Application.StartupPath & "\" & "PrintConfigHGM7XXXTemp.hgm", OpenMode.Output)
            ' Cleared at the start of every print, before anything is written to the file.
            ReadWriteFlag = False
            fr.Enabled = False

            fr.Enabled = True

            ' InitValue(1) selects the output language: 0 writes Simplified Chinese, 2 Traditional
            ' Chinese and any other value English. The same value later picks the encoding used to
            ' read the file back, so both checks must agree.
            If InitValue(1) = 0 Then
                ' Print adds no line break of its own, so vbNewLine is appended by hand. The
                ' header goes straight to the file before any slot is written, so it always heads
                ' the output, ahead of every parameter line.
                Print(FNum, "控制器型号=" & InitValue(0) & vbNewLine)
                ' IndataConfig is read at every index from 0 to 695, so it must hold at least 696
                ' entries.
                For i = 0 To 695
                    ' Splits the indices in two: 277 to 683 go through the Cint16 step and the
                    ' range table, and everything else goes through the Else branch further down,
                    ' which keeps only 0 to 143, the indices 151, 258 and 266, and 684 to 695.
                    If i >= 277 And i < 684 Then
                        ' Only values above 32768 go through Cint16; 32768 and below print as
                        ' stored. Indices outside 277 to 683 never take this path.
                        If IndataConfig(i) > 32768 Then
                            ' The number handed to CStr here is the Cint16 result, so the printed
                            ' value can differ from the stored one.
                            file_line = GetName(i) & "=" & CStr(Cint16(IndataConfig(i)))
                        Else
                            file_line = GetName(i) & "=" & CStr(IndataConfig(i))
                        End If

                        ' Each kept range of config indices is packed into consecutive print
                        ' slots, so the file lists them without gaps. Each subtracted amount grows
                        ' by the width of the stretch skipped before it. Examples: 277 to 281 go
                        ' to slots 148 to 152, 319 goes to 319 - 26 - 132 = 161, 340 goes to 175,
                        ' 413 to 433 go to 186 to 206, and 593 to 597 go to 254 to 258. Slot 147
                        ' is never filled.
                        If i >= 277 And i <= 281 Then
                            n = i - 129
                        ElseIf i >= 285 And i <= 292 Then
                            ' Indices 282 to 284 are skipped, so the offset grows from 129 by 3 to
                            ' 132: 285 to 292 land in slots 153 to 160, right after slot 152.
                            n = i - 132
                        ElseIf i >= 319 And i <= 329 Then
                            ' The 26 indices 293 to 318 are skipped, giving 132 + 26 = 158, so 319
                            ' to 329 fill slots 161 to 171.
                            n = i - 26 - 132
                        ElseIf i >= 333 And i <= 335 Then
                            ' Skipping 330 to 332 adds 3 more, an offset of 161, so 333 to 335
                            ' fill slots 172 to 174.
                            n = i - 3 - 26 - 132
                        ElseIf i >= 340 And i <= 343 Then
                            ' Skipping 336 to 339 adds 4, an offset of 165 in all, so 340 to 343
                            ' fill slots 175 to 178.
                            n = i - 4 - 3 - 132 - 26
                        ElseIf i >= 370 And i <= 372 Then
                            ' The 26 indices 344 to 369 are skipped, so 165 + 26 = 191, here
                            ' written as a single number: 370 to 372 fill slots 179 to 181.
                            n = i - 191
                        ElseIf i >= 383 And i <= 386 Then
                            ' Skipping 373 to 382 adds 10, an offset of 201: 383 - 201 = 182, so
                            ' 383 to 386 fill slots 182 to 185.
                            n = i - 10 - 191
                        ElseIf i >= 413 And i <= 433 Then
                            ' Another 26 indices, 387 to 412, are skipped, so the offset becomes
                            ' 201 + 26 = 227.
                            n = i - 227
                        ElseIf i >= 460 And i <= 476 Then
                            ' Skipping 434 to 459 adds 26, so 227 + 26 = 253 and 460 to 476 fill
                            ' slots 207 to 223.
                            n = i - 253
                        ElseIf i >= 503 And i <= 507 Then
                            ' Skipping 477 to 502 adds 26 again, an offset of 279, so 503 to 507
                            ' fill slots 224 to 228. From here on every kept stretch is five
                            ' indices wide, and the stretches start 15 apart.
                            n = i - 26 - 253
                        ElseIf i >= 518 And i <= 522 Then
                            ' Each later block of five follows ten skipped indices, so its offset
                            ' grows by 10: 518 - 289 = 229, filling slots 229 to 233.
                            n = i - 10 - 26 - 253
                        ElseIf i >= 533 And i <= 537 Then
                            ' Offset 299, so 533 to 537 fill slots 234 to 238.
                            n = i - 20 - 26 - 253
                        ElseIf i >= 548 And i <= 552 Then
                            ' Offset 309, so 548 to 552 fill slots 239 to 243.
                            n = i - 30 - 26 - 253
                        ElseIf i >= 563 And i <= 567 Then
                            ' Offset 319, so 563 to 567 fill slots 244 to 248.
                            n = i - 40 - 26 - 253
                        ElseIf i >= 578 And i <= 582 Then
                            ' Offset 329, so 578 to 582 fill slots 249 to 253, leaving slot 254
                            ' for the next block.
                            n = i - 50 - 26 - 253
                        ElseIf i >= 593 And i <= 597 Then
                            n = i - 60 - 26 - 253
                        Else
                            ' Indices in 277 to 683 that fall outside the ranges above are left
                            ' out of the file; the jump bypasses the store.
                            GoTo out1
                        End If

                        ' Decoding is picked by config index. Each listed index replaces the raw
                        ' number with text from a lookup; the helpers ending in _C supply the
                        ' Simplified Chinese wording, matching the header written above.
                        Select Case i
                            ' On/off flags. Together with the list on the next Case, these are the
                            ' indices in 277 to 683 that can become 使能 or 不使能; the two lists apply
                            ' the identical rule.
                            Case 280, 286, 290, 320, 324, 334, 341, 384
                                ' The raw number set above stays in the line for any value other
                                ' than 0 or 1, so an unexpected setting still prints as a number
                                ' instead of a blank.
                                If IndataConfig(i) = 0 Then
                                    file_line = GetName(i) & "=不使能"
                                ElseIf IndataConfig(i) = 1 Then
                                    file_line = GetName(i) & "=使能"
                                End If
                            Case 414, 421, 424, 427, 431, 464, 467, 470, 474
                                If IndataConfig(i) = 0 Then
                                    file_line = GetName(i) & "=不使能"
                                ElseIf IndataConfig(i) = 1 Then
                                    file_line = GetName(i) & "=使能"
                                End If
                            ' 278 goes through the temperature lookup in ConfigControl, which is
                            ' given the stored value, not the Cint16 result.
                            Case 278
                                file_line = GetName(i) & "=" & ConfigControl.Temperature_C(IndataConfig(i))

                            ' Among the kept indices, Action_C decodes 279, 420 and 463 and the
                            ' fifth index of the blocks starting at 503, 518, 533, 578 and 593;
                            ' 552 and 567 are not listed and keep their numbers.
                            Case 279, 330, 373, 420, 463, 507, 522, 537, 582, 597
                                file_line = GetName(i) & "=" & Action_C(IndataConfig(i))
                            ' Empty case, so index 328 prints its raw number.
                            Case 328

                            ' 329 uses the pressure lookup; its neighbour 328 has its own empty
                            ' Case and stays numeric.
                            Case 329
                                file_line = GetName(i) & "=" & ConfigControl.Pressure_C(IndataConfig(i))
                            ' 372 is the last of the three kept indices 370 to 372 and the only
                            ' one of them decoded, as a percentage.
                            Case 372
                                file_line = GetName(i) & "=" & Percentage_C(IndataConfig(i))
                            ' These two sensor-type indices are decoded here and also steer how
                            ' the next index, 419 or 462, is read.
                            Case 418, 461
                                file_line = GetName(i) & "=" & SensorType_C(IndataConfig(i))
                            Case 419, 462

                                ' The decoding for 419 and 462 depends on the sensor type held one
                                ' index earlier, at 418 and 461. A type of 0 or 1 reads as
                                ' temperature, 2 as pressure and 3 as percentage. Any other type
                                ' keeps the raw number, so these pairs must stay adjacent.
                                Select Case IndataConfig(i - 1)
                                    Case 0, 1
                                        file_line = GetName(i) & "=" & ConfigControl.Temperature_C(IndataConfig(i))
                                    Case 2
                                        file_line = GetName(i) & "=" & ConfigControl.Pressure_C(IndataConfig(i))
                                    Case 3
                                        file_line = GetName(i) & "=" & Percentage_C(IndataConfig(i))
                                End Select
                            ' The second index of every input block, from 504 up to 594 in steps
                            ' of 15, is decoded as the input setting.
                            Case 504, 519, 534, 549, 564, 579, 594
                                file_line = GetName(i) & "=" & ConfigControl.Input_C(IndataConfig(i))
                            ' The third index of each block goes through InputAv_C; 565 is absent,
                            ' so the block starting at 563 prints it raw.
                            Case 505, 520, 535, 550, 580, 595
                                file_line = GetName(i) & "=" & InputAv_C(IndataConfig(i))
                            ' The fourth index goes through InputRanage_C; 551 and 566 are absent
                            ' and stay numeric.
                            Case 506, 521, 536, 581, 596
                                file_line = GetName(i) & "=" & InputRanage_C(IndataConfig(i))
                            ' These indices keep the raw numeric line built above. The list
                            ' changes nothing, and an index left out of it is treated the same
                            ' way.
                            Case 281, 282, 283, 284, 285, 287, 288, 289, 291, 292, 293, 294, 295, 296, 297, 298, 299, 300, 301, 302, 303, 304, 305, 306, 307, 308, 309, 310, 311, 312, 313, 314, 315, 316, 317, 318, 319, 321, 322, 323, 325, 326, 327, 331, 332, 333, 335, 336, 337, 338, 339, 340, 342, 343, 344, 345, 346, 347, 348, 349, 350, 351, 352, 353, 354, 355, 356, 357, 358, 359, 360, 361, 362, 363, 364, 365, 366, 367, 368, 369, 370, 371, 374, 375, 376, 377, 378, 379, 380, 381, 382, 383, 385, 386, 387, 388, 389, 390, 391, 392, 393, 394, 395, 396, 397, 398, 399, 400, 401, 402, 403, 404, 405, 406, 407, 408, 409, 410, 411, 412, 413, 415, 416, 417, 422, 423, 425, 426, 428, 429, 430, 432, 433, 434, 435, 436, 437, 438, 439, 440, 441, 442, 443, 444, 445, 446, 447, 448, 449, 450, 451, 452, 453, 454, 455, 456, 457, 458, 459, 460, 465, 466, 468, 469, 471, 472, 473, 475, 476, 477, 478, 479, 480, 481, 482, 483, 484, 485, 486, 487, 488, 489, 490, 491, 492, 493, 494, 495, 496, 497, 498, 499, 500, 501, 502, 503, 508, 509, 510, 511, 512, 513, 514, 515, 516, 517, 518, 523, 524, 525, 526, 527, 528, 529, 530, 531, 532, 533, 538, 539, 540, 541, 542, 543, 544, 545, 546, 547, 548, 551, 552, 553, 554, 555, 556, 557, 558, 559, 560, 561, 562, 563, 565, 566, 567, 568, 569, 570, 571, 572, 573, 574, 575, 576, 577, 578, 583, 584, 585, 586, 587, 588, 589, 590, 591, 592, 593

                        End Select
                    Else
                        ' Outside 277 to 683 the value is printed as stored, with no Cint16 step,
                        ' unless a case below replaces it.
                        file_line = GetName(i) & "=" & CStr(IndataConfig(i))
                        If i <= 143 Then
                            ' The first block keeps its own numbers as slots, so 0 to 143 fill
                            ' slots 0 to 143 in order and need no range table.
                            n = i
                            Select Case i
                                ' 0 and 77 are decoded with the same MainsType lookup.
                                Case 0, 77
                                    file_line = GetName(i) & "=" & MainsType_C(IndataConfig(i))
                                ' Thirty flag indices in the first block use the same 0 and 1
                                ' wording as the later flags; any other value keeps the raw line.
                                Case 5, 8, 12, 16, 20, 24, 25, 45, 48, 51, 55, 60, 64, 68, 83, 86, 89, 92, 95, 98, 102, 106, 110, 114, 115, 119, 125, 130, 139, 140
                                    If IndataConfig(i) = 0 Then
                                        file_line = GetName(i) & "=不使能"
                                    ElseIf IndataConfig(i) = 1 Then
                                        file_line = GetName(i) & "=使能"
                                    End If
                                ' 44, 121, 129 and 134 share the Action lookup used in the upper
                                ' ranges.
                                Case 44, 121, 129, 134
                                    file_line = GetName(i) & "=" & Action_C(IndataConfig(i))
                                ' 39 is decoded with the engine-type lookup.
                                Case 39
                                    file_line = GetName(i) & "=" & EngineType_C(IndataConfig(i))
                                Case 73
                                    ' Val turns the stored value into a number for the case match.
                                    ' Codes 0 to 6 name a combination of frequency, speed and oil
                                    ' pressure; any other code keeps the raw number.
                                    Select Case Val(IndataConfig(i))
                                        Case 0
                                            file_line = GetName(i) & "=发电频率"
                                        Case 1
                                            file_line = GetName(i) & "=转速"
                                        Case 2
                                            file_line = GetName(i) & "=发电频率+转速"
                                        Case 3
                                            file_line = GetName(i) & "=机油压力"
                                        Case 4
                                            file_line = GetName(i) & "=发电频率+机油压力"
                                        Case 5
                                            file_line = GetName(i) & "=转速+机油压力"
                                        Case 6
                                            file_line = GetName(i) & "=发电频率+转速+机油压力"
                                    End Select


                                ' 142 has its own lookup, ShangDianModule_C.
                                Case 142
                                    file_line = GetName(i) & "=" & ShangDianModule_C(IndataConfig(i))

                                Case 144
                                    file_line = GetName(i) & "=" & Language_C(IndataConfig(i))

                                Case 1, 2, 3, 4, 6, 7, 9, 10, 11, 13, 14, 15, 17, 18, 19, 21, 22, 23, 26, 27, 28, 29, 30, 31, 32, 33, 34, 35, 36, 37, 38, 40, 41, 42, 43, 46, 47, 49, 50, 52, 53, 54, 56, 57, 58, 59, 61, 62, 63, 65, 66, 67, 69, 70, 71, 72, 74, 75, 76, 78, 79, 80, 81, 82, 84, 85, 87, 88, 90, 91, 93, 94, 96, 97, 99, 100, 101, 103, 104, 105, 107, 108, 109, 111, 112, 113, 116, 117, 118, 120, 122, 123, 124, 126, 127, 128, 131, 132, 133, 135, 136, 137, 138, 141, 143

                            End Select
                        ElseIf i = 151 Or i = 258 Or i = 266 Then
                            Select Case i
                                ' These three single flags follow the first block: 151 - 7 = 144,
                                ' 258 - 113 = 145 and 266 - 120 = 146.
                                Case 151
                                    n = i - 7
                                Case 258
                                    n = i - 113
                                Case 266
                                    n = i - 7 - 113
                            End Select
                            ' The three single flags use the 0 and 1 wording; any other value
                            ' keeps the raw line built before the If.
                            If IndataConfig(i) = 0 Then
                                file_line = GetName(i) & "=不使能"
                            ElseIf IndataConfig(i) = 1 Then
                                file_line = GetName(i) & "=使能"
                            End If
                        ElseIf i >= 684 And i <= 695 Then
                            ' The output pairs follow at an offset of 423, so 684 lands in slot
                            ' 261. Slots 259 and 260 stay empty and are skipped when the file is
                            ' written.
                            n = i - 84 - 60 - 26 - 253
                            ' 684 to 695 form six pairs: each even index goes through OutputAv_C
                            ' and the odd one after it through Output_C. For example, 684 lands in
                            ' slot 261 as an OutputAv line and 685 in slot 262 as an Output line.
                            Select Case i
                                Case 684, 686, 688, 690, 692, 694
                                    file_line = GetName(i) & "=" & OutputAv_C(IndataConfig(i))
                                Case 685, 687, 689, 691, 693, 695
                                    file_line = GetName(i) & "=" & ConfigControl.Output_C(IndataConfig(i))
                                Case Else

                            End Select
                        Else
                            ' Indices 144 to 276, other than 151, 258 and 266, are left out of the
                            ' file.
                            GoTo out1
                        End If
                    End If
                    ' Every path that reaches this store has set n, so each printed index owns one
                    ' slot. Two indices mapped to the same n would silently overwrite each other.
                    Temp_file_line(n) = file_line
' Jump target for skipped indices; nothing is stored for them.
out1:
                Next
            ElseIf InitValue(1) = 2 Then

                ' Traditional Chinese header, again written before any slot. From here on the loop
                ' mirrors the Simplified one, with the _TW lookups in place of the _C ones.
                Print(FNum, "控制器型號=" & InitValue(0) & vbNewLine)
                For i = 0 To 695
                    If i >= 277 And i < 684 Then
                        If IndataConfig(i) > 32768 Then
                            file_line = GetName(i) & "=" & CStr(Cint16(IndataConfig(i)))
                        Else
                            file_line = GetName(i) & "=" & CStr(IndataConfig(i))
                        End If

                        ' Same slot mapping as the Simplified Chinese loop. A change to any range
                        ' or offset must be repeated in all three language loops, or the printed
                        ' layouts diverge.
                        If i >= 277 And i <= 281 Then
                            n = i - 129
                        ElseIf i >= 285 And i <= 292 Then
                            n = i - 132
                        ElseIf i >= 319 And i <= 329 Then
                            n = i - 26 - 132
                        ElseIf i >= 333 And i <= 335 Then
                            n = i - 3 - 26 - 132
                        ElseIf i >= 340 And i <= 343 Then
                            n = i - 4 - 3 - 132 - 26
                        ElseIf i >= 370 And i <= 372 Then
                            n = i - 191
                        ElseIf i >= 383 And i <= 386 Then
                            n = i - 10 - 191
                        ElseIf i >= 413 And i <= 433 Then
                            n = i - 227
                        ElseIf i >= 460 And i <= 476 Then
                            n = i - 253
                        ElseIf i >= 503 And i <= 507 Then
                            n = i - 26 - 253
                        ElseIf i >= 518 And i <= 522 Then
                            n = i - 10 - 26 - 253
                        ElseIf i >= 533 And i <= 537 Then
                            n = i - 20 - 26 - 253
                        ElseIf i >= 548 And i <= 552 Then
                            n = i - 30 - 26 - 253
                        ElseIf i >= 563 And i <= 567 Then
                            n = i - 40 - 26 - 253
                        ElseIf i >= 578 And i <= 582 Then
                            n = i - 50 - 26 - 253
                        ElseIf i >= 593 And i <= 597 Then
                            n = i - 60 - 26 - 253
                        Else
                            ' Out-of-range indices jump to out2, this loop's own label, because a
                            ' label name can be used only once in a method.
                            GoTo out2
                        End If

                        ' Decoding by index with the same lists as the Simplified loop, but with
                        ' the Traditional lookups.
                        Select Case i
                            Case 280, 286, 290, 320, 324, 334, 341, 384
                                If IndataConfig(i) = 0 Then
                                    file_line = GetName(i) & "=不使能"
                                ElseIf IndataConfig(i) = 1 Then
                                    file_line = GetName(i) & "=使能"
                                End If
                            Case 414, 421, 424, 427, 431, 464, 467, 470, 474
                                If IndataConfig(i) = 0 Then
                                    file_line = GetName(i) & "=不使能"
                                ElseIf IndataConfig(i) = 1 Then
                                    file_line = GetName(i) & "=使能"
                                End If
                            Case 278
                                ' 278 uses the Traditional temperature lookup on the stored value.
                                file_line = GetName(i) & "=" & ConfigControl.Temperature_TW(IndataConfig(i))

                            Case 279, 330, 373, 420, 463, 507, 522, 537, 582, 597
                                ' Same Action index list as in the other loops, decoded with
                                ' Action_TW.
                                file_line = GetName(i) & "=" & Action_TW(IndataConfig(i))
                            Case 328

                            ' 329 is read as pressure, while 328 just above stays numeric.
                            Case 329
                                file_line = GetName(i) & "=" & ConfigControl.Pressure_TW(IndataConfig(i))
                            Case 372
                                file_line = GetName(i) & "=" & Percentage_TW(IndataConfig(i))
                            ' Sensor type for 418 and 461, which also selects the lookup for 419
                            ' and 462 below.
                            Case 418, 461
                                file_line = GetName(i) & "=" & SensorType_TW(IndataConfig(i))
                            Case 419, 462

                                Select Case IndataConfig(i - 1)
                                    Case 0, 1
                                        file_line = GetName(i) & "=" & ConfigControl.Temperature_TW(IndataConfig(i))
                                    Case 2
                                        file_line = GetName(i) & "=" & ConfigControl.Pressure_TW(IndataConfig(i))
                                    Case 3
                                        file_line = GetName(i) & "=" & Percentage_TW(IndataConfig(i))
                                End Select
                            ' Second index of each input block, decoded through Input_TW; the
                            ' third and fourth follow with the same gaps as in the Simplified
                            ' loop.
                            Case 504, 519, 534, 549, 564, 579, 594
                                file_line = GetName(i) & "=" & ConfigControl.Input_TW(IndataConfig(i))
                            Case 505, 520, 535, 550, 580, 595
                                file_line = GetName(i) & "=" & InputAv_TW(IndataConfig(i))
                            Case 506, 521, 536, 581, 596
                                file_line = GetName(i) & "=" & InputRanage_TW(IndataConfig(i))
                            Case 281, 282, 283, 284, 285, 287, 288, 289, 291, 292, 293, 294, 295, 296, 297, 298, 299, 300, 301, 302, 303, 304, 305, 306, 307, 308, 309, 310, 311, 312, 313, 314, 315, 316, 317, 318, 319, 321, 322, 323, 325, 326, 327, 331, 332, 333, 335, 336, 337, 338, 339, 340, 342, 343, 344, 345, 346, 347, 348, 349, 350, 351, 352, 353, 354, 355, 356, 357, 358, 359, 360, 361, 362, 363, 364, 365, 366, 367, 368, 369, 370, 371, 374, 375, 376, 377, 378, 379, 380, 381, 382, 383, 385, 386, 387, 388, 389, 390, 391, 392, 393, 394, 395, 396, 397, 398, 399, 400, 401, 402, 403, 404, 405, 406, 407, 408, 409, 410, 411, 412, 413, 415, 416, 417, 422, 423, 425, 426, 428, 429, 430, 432, 433, 434, 435, 436, 437, 438, 439, 440, 441, 442, 443, 444, 445, 446, 447, 448, 449, 450, 451, 452, 453, 454, 455, 456, 457, 458, 459, 460, 465, 466, 468, 469, 471, 472, 473, 475, 476, 477, 478, 479, 480, 481, 482, 483, 484, 485, 486, 487, 488, 489, 490, 491, 492, 493, 494, 495, 496, 497, 498, 499, 500, 501, 502, 503, 508, 509, 510, 511, 512, 513, 514, 515, 516, 517, 518, 523, 524, 525, 526, 527, 528, 529, 530, 531, 532, 533, 538, 539, 540, 541, 542, 543, 544, 545, 546, 547, 548, 551, 552, 553, 554, 555, 556, 557, 558, 559, 560, 561, 562, 563, 565, 566, 567, 568, 569, 570, 571, 572, 573, 574, 575, 576, 577, 578, 583, 584, 585, 586, 587, 588, 589, 590, 591, 592, 593

                        End Select
                    Else
                        ' Raw line for indices outside 277 to 683, before any decoding below.
                        file_line = GetName(i) & "=" & CStr(IndataConfig(i))
                        ' 0 to 143 again map one to one onto slots 0 to 143.
                        If i <= 143 Then
                            n = i
                            Select Case i
                                Case 0, 77
                                    file_line = GetName(i) & "=" & MainsType_E(IndataConfig(i))
                                Case 5, 8, 12, 16, 20, 24, 25, 45, 48, 51, 55, 60, 64, 68, 83, 86, 89, 92, 95, 98, 102, 106, 110, 114, 115, 119, 125, 130, 139, 140
                                    If IndataConfig(i) = 0 Then
                                        file_line = GetName(i) & "=不使能"
                                    ElseIf IndataConfig(i) = 1 Then
                                        file_line = GetName(i) & "=使能"
                                    End If
                                ' 44, 121, 129 and 134 go through Action_TW.
                                Case 44, 121, 129, 134
                                    file_line = GetName(i) & "=" & Action_TW(IndataConfig(i))
                                Case 39
                                    file_line = GetName(i) & "=" & EngineType_TW(IndataConfig(i))
                                ' Index 73 is matched as in the Simplified loop, with the
                                ' Traditional wording for the seven codes 0 to 6.
                                Case 73
                                    Select Case Val(IndataConfig(i))
                                        Case 0
                                            file_line = GetName(i) & "=發電頻率"
                                        Case 1
                                            file_line = GetName(i) & "=轉速"
                                        Case 2
                                            file_line = GetName(i) & "=發電頻率+轉速"
                                        Case 3
                                            file_line = GetName(i) & "=機油壓力"
                                        Case 4
                                            file_line = GetName(i) & "=發電頻率+機油壓力"
                                        Case 5
                                            file_line = GetName(i) & "=轉速+機油壓力"
                                        Case 6
                                            file_line = GetName(i) & "=發電頻率+轉速+機油壓力"
                                    End Select
                                ' 142 goes through ShangDianModule_TW.
                                Case 142
                                    file_line = GetName(i) & "=" & ShangDianModule_TW(IndataConfig(i))

                                Case 144
                                    file_line = GetName(i) & "=" & Language_TW(IndataConfig(i))

                                Case 1, 2, 3, 4, 6, 7, 9, 10, 11, 13, 14, 15, 17, 18, 19, 21, 22, 23, 26, 27, 28, 29, 30, 31, 32, 33, 34, 35, 36, 37, 38, 40, 41, 42, 43, 46, 47, 49, 50, 52, 53, 54, 56, 57, 58, 59, 61, 62, 63, 65, 66, 67, 69, 70, 71, 72, 74, 75, 76, 78, 79, 80, 81, 82, 84, 85, 87, 88, 90, 91, 93, 94, 96, 97, 99, 100, 101, 103, 104, 105, 107, 108, 109, 111, 112, 113, 116, 117, 118, 120, 122, 123, 124, 126, 127, 128, 131, 132, 133, 135, 136, 137, 138, 141, 143

                            End Select
                        ElseIf i = 151 Or i = 258 Or i = 266 Then
                            ' The same three slots, 144 to 146, receive 151, 258 and 266.
                            Select Case i
                                Case 151
                                    n = i - 7
                                Case 258
                                    n = i - 113
                                Case 266
                                    n = i - 7 - 113
                            End Select
                            ' The on/off wording here uses the same characters as in the
                            ' Simplified loop.
                            If IndataConfig(i) = 0 Then
                                file_line = GetName(i) & "=不使能"
                            ElseIf IndataConfig(i) = 1 Then
                                file_line = GetName(i) & "=使能"
                            End If
                        ElseIf i >= 684 And i <= 695 Then
                            ' Same offset of 423, so 684 to 695 fill slots 261 to 272.
                            n = i - 84 - 60 - 26 - 253
                            Select Case i
                                ' Even indices go through OutputAv_TW and odd ones through
                                ' Output_TW.
                                Case 684, 686, 688, 690, 692, 694
                                    file_line = GetName(i) & "=" & OutputAv_TW(IndataConfig(i))
                                Case 685, 687, 689, 691, 693, 695
                                    file_line = GetName(i) & "=" & ConfigControl.Output_TW(IndataConfig(i))
                                Case Else

                            End Select
                        Else
                            ' Indices 144 to 276 other than the three flags are left out, as in
                            ' the other loops.
                            GoTo out2
                        End If
                    End If

                    ' Stores the Traditional line in the same slot the Simplified loop would use,
                    ' so both layouts match line for line.
                    Temp_file_line(n) = file_line
out2:
                Next
            Else
                ' Any language value other than 0 or 2 lands here and writes an English header;
                ' the same catch-all selects the default encoding when the file is read back.
                Print(FNum, "Controller Type=" & InitValue(0) & vbNewLine)
                For i = 0 To 695
                    If i >= 277 And i < 684 Then
                        If IndataConfig(i) > 32768 Then
                            file_line = GetName(i) & "=" & CStr(Cint16(IndataConfig(i)))
                        Else
                            file_line = GetName(i) & "=" & CStr(IndataConfig(i))
                        End If

                        ' Same slot mapping as the two Chinese loops; keep all three in step.
                        If i >= 277 And i <= 281 Then
                            n = i - 129
                        ElseIf i >= 285 And i <= 292 Then
                            n = i - 132
                        ElseIf i >= 319 And i <= 329 Then
                            n = i - 26 - 132
                        ElseIf i >= 333 And i <= 335 Then
                            n = i - 3 - 26 - 132
                        ElseIf i >= 340 And i <= 343 Then
                            n = i - 4 - 3 - 132 - 26
                        ElseIf i >= 370 And i <= 372 Then
                            n = i - 191
                        ElseIf i >= 383 And i <= 386 Then
                            n = i - 10 - 191
                        ElseIf i >= 413 And i <= 433 Then
                            n = i - 227
                        ElseIf i >= 460 And i <= 476 Then
                            n = i - 253
                        ElseIf i >= 503 And i <= 507 Then
                            n = i - 26 - 253
                        ElseIf i >= 518 And i <= 522 Then
                            n = i - 10 - 26 - 253
                        ElseIf i >= 533 And i <= 537 Then
                            n = i - 20 - 26 - 253
                        ElseIf i >= 548 And i <= 552 Then
                            n = i - 30 - 26 - 253
                        ElseIf i >= 563 And i <= 567 Then
                            n = i - 40 - 26 - 253
                        ElseIf i >= 578 And i <= 582 Then
                            n = i - 50 - 26 - 253
                        ElseIf i >= 593 And i <= 597 Then
                            n = i - 60 - 26 - 253
                        Else
                            ' Out-of-range indices jump to out3, the English loop's own label.
                            GoTo out3
                        End If

                        ' The English lookups end in _E, and the on/off flags below print Disable
                        ' and Enable instead of the Chinese words.
                        Select Case i
                            Case 280, 286, 290, 320, 324, 334, 341, 384
                                If IndataConfig(i) = 0 Then
                                    file_line = GetName(i) & "=Disable"
                                ElseIf IndataConfig(i) = 1 Then
                                    file_line = GetName(i) & "=Enable"
                                End If
                            Case 414, 421, 424, 427, 431, 464, 467, 470, 474
                                If IndataConfig(i) = 0 Then
                                    file_line = GetName(i) & "=Disable"
                                ElseIf IndataConfig(i) = 1 Then
                                    file_line = GetName(i) & "=Enable"
                                End If
                            ' 278 uses the English temperature lookup on the stored value.
                            Case 278
                                file_line = GetName(i) & "=" & ConfigControl.Temperature_E(IndataConfig(i))

                            ' Action_E covers the same index list as the other two loops.
                            Case 279, 330, 373, 420, 463, 507, 522, 537, 582, 597
                                file_line = GetName(i) & "=" & Action_E(IndataConfig(i))
                            Case 328

                            ' 329 is decoded as pressure and 328 stays numeric.
                            Case 329
                                file_line = GetName(i) & "=" & ConfigControl.Pressure_E(IndataConfig(i))
                            ' 372 is decoded as a percentage.
                            Case 372
                                file_line = GetName(i) & "=" & Percentage_E(IndataConfig(i))
                            ' Sensor type for 418 and 461, which also selects how 419 and 462 are
                            ' decoded.
                            Case 418, 461
                                file_line = GetName(i) & "=" & SensorType_E(IndataConfig(i))
                            Case 419, 462

                                Select Case IndataConfig(i - 1)
                                    Case 0, 1
                                        file_line = GetName(i) & "=" & ConfigControl.Temperature_E(IndataConfig(i))
                                    Case 2
                                        file_line = GetName(i) & "=" & ConfigControl.Pressure_E(IndataConfig(i))
                                    Case 3
                                        file_line = GetName(i) & "=" & Percentage_E(IndataConfig(i))
                                End Select
                            ' Input blocks are decoded with the _E lookups; the undecoded 551,
                            ' 552, 565, 566 and 567 match the other loops.
                            Case 504, 519, 534, 549, 564, 579, 594
                                file_line = GetName(i) & "=" & ConfigControl.Input_E(IndataConfig(i))
                            Case 505, 520, 535, 550, 580, 595
                                file_line = GetName(i) & "=" & InputAv_E(IndataConfig(i))
                            Case 506, 521, 536, 581, 596
                                file_line = GetName(i) & "=" & InputRanage_E(IndataConfig(i))
                            Case 281, 282, 283, 284, 285, 287, 288, 289, 291, 292, 293, 294, 295, 296, 297, 298, 299, 300, 301, 302, 303, 304, 305, 306, 307, 308, 309, 310, 311, 312, 313, 314, 315, 316, 317, 318, 319, 321, 322, 323, 325, 326, 327, 331, 332, 333, 335, 336, 337, 338, 339, 340, 342, 343, 344, 345, 346, 347, 348, 349, 350, 351, 352, 353, 354, 355, 356, 357, 358, 359, 360, 361, 362, 363, 364, 365, 366, 367, 368, 369, 370, 371, 374, 375, 376, 377, 378, 379, 380, 381, 382, 383, 385, 386, 387, 388, 389, 390, 391, 392, 393, 394, 395, 396, 397, 398, 399, 400, 401, 402, 403, 404, 405, 406, 407, 408, 409, 410, 411, 412, 413, 415, 416, 417, 422, 423, 425, 426, 428, 429, 430, 432, 433, 434, 435, 436, 437, 438, 439, 440, 441, 442, 443, 444, 445, 446, 447, 448, 449, 450, 451, 452, 453, 454, 455, 456, 457, 458, 459, 460, 465, 466, 468, 469, 471, 472, 473, 475, 476, 477, 478, 479, 480, 481, 482, 483, 484, 485, 486, 487, 488, 489, 490, 491, 492, 493, 494, 495, 496, 497, 498, 499, 500, 501, 502, 503, 508, 509, 510, 511, 512, 513, 514, 515, 516, 517, 518, 523, 524, 525, 526, 527, 528, 529, 530, 531, 532, 533, 538, 539, 540, 541, 542, 543, 544, 545, 546, 547, 548, 551, 552, 553, 554, 555, 556, 557, 558, 559, 560, 561, 562, 563, 565, 566, 567, 568, 569, 570, 571, 572, 573, 574, 575, 576, 577, 578, 583, 584, 585, 586, 587, 588, 589, 590, 591, 592, 593

                        End Select
                    Else
                        ' Raw line for the Else branch, replaced below only for decoded indices.
                        file_line = GetName(i) & "=" & CStr(IndataConfig(i))
                        If i <= 143 Then
                            ' 0 to 143 fill the matching slots directly.
                            n = i
                            Select Case i
                                ' 0 and 77 go through MainsType_E.
                                Case 0, 77
                                    file_line = GetName(i) & "=" & MainsType_E(IndataConfig(i))
                                Case 5, 8, 12, 16, 20, 24, 25, 45, 48, 51, 55, 60, 64, 68, 83, 86, 89, 92, 95, 98, 102, 106, 110, 114, 115, 119, 125, 130, 139, 140
                                    If IndataConfig(i) = 0 Then
                                        file_line = GetName(i) & "=Disable"
                                    ElseIf IndataConfig(i) = 1 Then
                                        file_line = GetName(i) & "=Enable"
                                    End If
                                ' 44, 121, 129 and 134 go through Action_E.
                                Case 44, 121, 129, 134
                                    file_line = GetName(i) & "=" & Action_E(IndataConfig(i))
                                ' 39 goes through EngineType_E.
                                Case 39
                                    file_line = GetName(i) & "=" & EngineType_E(IndataConfig(i))
                                ' Codes 0 to 6 for index 73 in English; code 2 prints as
                                ' Speed+Frequency, the reverse of the order in the Chinese
                                ' wording, and oil pressure is shortened to OP in codes 4 to 6.
                                Case 73
                                    Select Case Val(IndataConfig(i))
                                        Case 0
                                            file_line = GetName(i) & "=Frequency"
                                        Case 1
                                            file_line = GetName(i) & "=Speed"
                                        Case 2
                                            file_line = GetName(i) & "=Speed+Frequency"
                                        Case 3
                                            file_line = GetName(i) & "=Oil Pressure"
                                        Case 4
                                            file_line = GetName(i) & "=OP+Frequency"
                                        Case 5
                                            file_line = GetName(i) & "=OP+Speed"
                                        Case 6
                                            file_line = GetName(i) & "=OP+Speed+Frequency"
                                    End Select

                                ' 142 goes through ShangDianModule_E.
                                Case 142
                                    file_line = GetName(i) & "=" & ShangDianModule_E(IndataConfig(i))

                                Case 144
                                    file_line = GetName(i) & "=" & Language_E(IndataConfig(i))

                                Case 1, 2, 3, 4, 6, 7, 9, 10, 11, 13, 14, 15, 17, 18, 19, 21, 22, 23, 26, 27, 28, 29, 30, 31, 32, 33, 34, 35, 36, 37, 38, 40, 41, 42, 43, 46, 47, 49, 50, 52, 53, 54, 56, 57, 58, 59, 61, 62, 63, 65, 66, 67, 69, 70, 71, 72, 74, 75, 76, 78, 79, 80, 81, 82, 84, 85, 87, 88, 90, 91, 93, 94, 96, 97, 99, 100, 101, 103, 104, 105, 107, 108, 109, 111, 112, 113, 116, 117, 118, 120, 122, 123, 124, 126, 127, 128, 131, 132, 133, 135, 136, 137, 138, 141, 143

                            End Select
                        ElseIf i = 151 Or i = 258 Or i = 266 Then
                            ' Same three slots, 144 to 146, as in the Chinese loops.
                            Select Case i
                                Case 151
                                    n = i - 7
                                Case 258
                                    n = i - 113
                                Case 266
                                    n = i - 7 - 113
                            End Select
                            ' Only 0 and 1 become Disable or Enable; other values keep the raw
                            ' line.
                            If IndataConfig(i) = 0 Then
                                file_line = GetName(i) & "=Disable"
                            ElseIf IndataConfig(i) = 1 Then
                                file_line = GetName(i) & "=Enable"
                            End If
                        ElseIf i >= 684 And i <= 695 Then
                            ' Same offset of 423 as the other loops, so 684 to 695 fill slots 261
                            ' to 272.
                            n = i - 84 - 60 - 26 - 253
                            Select Case i
                                ' Even indices go through OutputAv_E and odd ones through
                                ' Output_E.
                                Case 684, 686, 688, 690, 692, 694
                                    file_line = GetName(i) & "=" & OutputAv_E(IndataConfig(i))
                                Case 685, 687, 689, 691, 693, 695
                                    file_line = GetName(i) & "=" & ConfigControl.Output_E(IndataConfig(i))
                                Case Else

                            End Select
                        Else
                            ' Indices 144 to 276 other than the three flags are left out here too.
                            GoTo out3
                        End If
                    End If
                    ' The English store; all three loops share one slot array, but only one of
                    ' them runs per print.
                    Temp_file_line(n) = file_line
out3:
                Next
            End If


            ' Only these five model names get the 138 extra lines.
            If InitValue(0) = "HGM9510" Or InitValue(0) = "HGM9520" Or InitValue(0) = "HGM9560" Or InitValue(0) = "HGM9530" Or InitValue(0) = "HGM9540" Then

                Dim Data_length As Long
                ' Running slot counter for the extra lines, kept apart from n because these lines
                ' are packed in the order they are met rather than through a range table.
                Dim temp As Long
                ' Starts one below the first slot because it is incremented before each store, so
                ' index 900 lands in slot 500.
                temp = 499
                Data_length = Temp_file_line.GetUpperBound(0)
                ' Preserve keeps slots 0 to 500 from the main loop and adds slots 501 to 637.
                ReDim Preserve Temp_file_line(637)
                ' Cleared before the extra loop; every kept index reassigns it from its raw value
                ' before any decoding.
                file_line = Nothing
                ' IndataConfig must hold at least 1062 entries for these models.
                For i = 900 To 1061
                    ' Only indices 900 to 933 and 958 to 1061 are printed. That is 34 plus 104 =
                    ' 138 lines, filling slots 500 to 637 exactly, which is why the array grows to
                    ' 637. Adding an index here needs the ReDim bound raised to match.
                    If (i >= 900 And i <= 933) Or (i >= 958) Then
                        ' Advanced only for kept indices, so the skipped ones leave no gap: 933
                        ' lands in slot 533 and 958 follows directly in slot 534.
                        temp = temp + 1
                        ' Same Cint16 rule as the main loops: only values above 32768 are passed
                        ' through it.
                        If IndataConfig(i) > 32768 Then
                            file_line = GetName(i) & "=" & CStr(Cint16(IndataConfig(i)))
                        Else
                            file_line = GetName(i) & "=" & CStr(IndataConfig(i))
                        End If
                        ' Here each Case picks the language itself from InitValue(1), using the
                        ' same split of 0, 2 and everything else as the main loops.
                        Select Case i
                            ' 900 is decoded with the AlarmAction lookup for the chosen language.
                            Case 900
                                If InitValue(1) = 0 Then
                                    file_line = GetName(i) & "=" & AlarmAction_C(IndataConfig(i))
                                ElseIf InitValue(1) = 2 Then
                                    file_line = GetName(i) & "=" & AlarmAction_TW(IndataConfig(i))
                                Else
                                    file_line = GetName(i) & "=" & AlarmAction_E(IndataConfig(i))
                                End If
                            ' These seven indices use the same Action lookups as the main loops.
                            Case 923, 928, 933, 1003, 1008, 1014, 1025
                                If InitValue(1) = 0 Then
                                    file_line = GetName(i) & "=" & Action_C(IndataConfig(i))
                                ElseIf InitValue(1) = 2 Then
                                    file_line = GetName(i) & "=" & Action_TW(IndataConfig(i))
                                Else
                                    file_line = GetName(i) & "=" & Action_E(IndataConfig(i))
                                End If
                            Case 901, 904, 907, 910, 913, 916, 919, 924, 929, 999

                                ' IIf treats every nonzero value as enabled. The main loops show
                                ' the enabled text only for exactly 1 and print other values raw.
                                If InitValue(1) = 0 Then
                                    file_line = GetName(i) & "=" & IIf(IndataConfig(i) = 0, "不使能", "使能")
                                ElseIf InitValue(1) = 2 Then
                                    ' The Traditional branch writes the same two words as the
                                    ' Simplified one.
                                    file_line = GetName(i) & "=" & IIf(IndataConfig(i) = 0, "不使能", "使能")
                                Else
                                    file_line = GetName(i) & "=" & IIf(IndataConfig(i) = 0, "Disable", "Enable")
                                End If


                            ' 964 has two outcomes: 0 gives the relay wording and any other value
                            ' the analogue wording.
                            Case 964
                                If InitValue(1) = 0 Then
                                    file_line = GetName(i) & "=" & IIf(IndataConfig(i) = 0, "内部继电器", "内部模拟量")
                                ElseIf InitValue(1) = 2 Then
                                    file_line = GetName(i) & "=" & IIf(IndataConfig(i) = 0, "內部繼電器", "內部模擬量")
                                Else
                                    file_line = GetName(i) & "=" & IIf(IndataConfig(i) = 0, "Internal relays", "Internal analogue")
                                End If
                            ' 972 knows three codes, 0 to 2: none, internal relays and internal
                            ' analogue.
                            Case 972
                                If InitValue(1) = 0 Then
                                    Select Case IndataConfig(i)
                                        Case 0
                                            file_line = GetName(i) & "=无"
                                        Case 1
                                            file_line = GetName(i) & "=内部继电器"
                                        Case 2
                                            file_line = GetName(i) & "=内部模拟量"
                                        ' An unknown code prints as an empty value after "=",
                                        ' whereas the main loops keep the raw number.
                                        Case Else
                                            file_line = GetName(i) & "="
                                    End Select
                                ElseIf InitValue(1) = 2 Then
                                    Select Case IndataConfig(i)
                                        Case 0
                                            file_line = GetName(i) & "=無"
                                        Case 1
                                            file_line = GetName(i) & "=內部繼電器"
                                        Case 2
                                            file_line = GetName(i) & "=內部模擬量"
                                        Case Else
                                            file_line = GetName(i) & "="
                                    End Select
                                Else
                                    Select Case IndataConfig(i)
                                        Case 0
                                            file_line = GetName(i) & "=None"
                                        Case 1
                                            file_line = GetName(i) & "=Internal relays"
                                        Case 2
                                            file_line = GetName(i) & "=Internal analogue"
                                        Case Else
                                            file_line = GetName(i) & "="
                                    End Select
                                End If
                            ' 996 chooses between none, adjusting to nominal frequency and
                            ' adjusting the centre point; 997 below has the same shape for
                            ' voltage.
                            Case 996
                                If InitValue(1) = 0 Then
                                    Select Case IndataConfig(i)
                                        Case 0
                                            file_line = GetName(i) & "=无"
                                        Case 1
                                            file_line = GetName(i) & "=调整额定频率"
                                        Case 2
                                            file_line = GetName(i) & "=调整中心点"
                                        Case Else
                                            file_line = GetName(i) & "="
                                    End Select
                                ElseIf InitValue(1) = 2 Then
                                    Select Case IndataConfig(i)
                                        Case 0
                                            file_line = GetName(i) & "=無"
                                        Case 1
                                            file_line = GetName(i) & "=調整額定頻率"
                                        Case 2
                                            file_line = GetName(i) & "=調整中心點"
                                        Case Else
                                            file_line = GetName(i) & "="
                                    End Select
                                Else
                                    Select Case IndataConfig(i)
                                        Case 0
                                            file_line = GetName(i) & "=None"
                                        Case 1
                                            file_line = GetName(i) & "=Adjust to nominal frequency"
                                        Case 2
                                            file_line = GetName(i) & "=Adjust centre point"
                                        Case Else
                                            file_line = GetName(i) & "="
                                    End Select
                                End If
                            Case 997
                                If InitValue(1) = 0 Then
                                    Select Case IndataConfig(i)
                                        Case 0
                                            file_line = GetName(i) & "=无"
                                        Case 1
                                            file_line = GetName(i) & "=调整额定电压"
                                        Case 2
                                            file_line = GetName(i) & "=调整中心点"
                                        Case Else
                                            file_line = GetName(i) & "="
                                    End Select
                                ElseIf InitValue(1) = 2 Then
                                    Select Case IndataConfig(i)
                                        Case 0
                                            file_line = GetName(i) & "=無"
                                        Case 1
                                            file_line = GetName(i) & "=調整額定電壓"
                                        Case 2
                                            file_line = GetName(i) & "=調整中心點"
                                        Case Else
                                            file_line = GetName(i) & "="
                                    End Select
                                Else
                                    Select Case IndataConfig(i)
                                        Case 0
                                            file_line = GetName(i) & "=None"
                                        Case 1
                                            file_line = GetName(i) & "=Adjust to nominal voltage"
                                        Case 2
                                            file_line = GetName(i) & "=Adjust centre point"
                                        Case Else
                                            file_line = GetName(i) & "="
                                    End Select
                                End If
                            ' 1004 is two-way: 0 starts all sets, and any other value starts sets
                            ' as the load requires.
                            Case 1004
                                If InitValue(1) = 0 Then
                                    file_line = GetName(i) & "=" & IIf(IndataConfig(i) = 0, "全部开机", "按需求开机")
                                ElseIf InitValue(1) = 2 Then
                                    file_line = GetName(i) & "=" & IIf(IndataConfig(i) = 0, "全部開機", "按需求開機")
                                Else
                                    file_line = GetName(i) & "=" & IIf(IndataConfig(i) = 0, "Start all sets initially", "Start sets as load requires")
                                End If
                            ' 1009 maps 0, 1 and 2 to three control modes, which print in English
                            ' as Bus, Mains and Takeover.
                            Case 1009
                                If InitValue(1) = 0 Then
                                    Select Case IndataConfig(i)
                                        Case 0
                                            file_line = GetName(i) & "=发电控制模式"
                                        Case 1
                                            file_line = GetName(i) & "=市电控制模式"
                                        Case 2
                                            file_line = GetName(i) & "=负载接收模式"
                                        Case Else
                                            file_line = GetName(i) & "="
                                    End Select
                                ElseIf InitValue(1) = 2 Then
                                    Select Case IndataConfig(i)
                                        Case 0
                                            file_line = GetName(i) & "=發電控制模式"
                                        Case 1
                                            file_line = GetName(i) & "=市電控制模式"
                                        Case 2
                                            file_line = GetName(i) & "=負載接收模式"
                                        Case Else
                                            file_line = GetName(i) & "="
                                    End Select
                                Else
                                    Select Case IndataConfig(i)
                                        Case 0
                                            file_line = GetName(i) & "=Bus"
                                        Case 1
                                            file_line = GetName(i) & "=Mains"
                                        Case 2
                                            file_line = GetName(i) & "=Takeover"
                                        Case Else
                                            file_line = GetName(i) & "="
                                    End Select
                                End If
                        End Select
                        ' Indices with no Case above, such as 902, still store their raw line
                        ' here.
                        Temp_file_line(temp) = file_line
                    End If
                Next
            End If
            ' These two models get seven network and SD card lines in slots 500 to 506. This name
            ' list and the one above do not overlap, so at most one of the two blocks runs.
            If InitValue(0) = "HGM9610" Or InitValue(0) = "HGM9620" Then

                Dim Data_length1 As Long

                Data_length1 = Temp_file_line.GetUpperBound(0)
                ' Preserve keeps the main loop's slots. Slot 507 stays Nothing and is skipped when
                ' writing.
                ReDim Preserve Temp_file_line(507)
                file_line = Nothing

                ' These seven lines use fixed labels rather than GetName. The block above skips
                ' exactly 934 to 957, the stretch read here, and 939 and 940 are read by neither
                ' block.
                If InitValue(1) = 0 Then
                    Temp_file_line(500) = "网络使能=" & (IIf(IndataConfig(934) = 0, "不使能", "使能"))
                    ' Each address joins four consecutive config values with dots, each printed as
                    ' its plain number: values a, b, c and d at 935 to 938 print as a.b.c.d.
                    Temp_file_line(501) = "模块MAC地址 =" & CStr(IndataConfig(935)) & "." & CStr(IndataConfig(936)) & "." & CStr(IndataConfig(937)) & "." & CStr(IndataConfig(938))
                    Temp_file_line(502) = "模块ip地址 =" & CStr(IndataConfig(941)) & "." & CStr(IndataConfig(942)) & "." & CStr(IndataConfig(943)) & "." & CStr(IndataConfig(944))
                    Temp_file_line(503) = "子网掩码 =" & CStr(IndataConfig(945)) & "." & CStr(IndataConfig(946)) & "." & CStr(IndataConfig(947)) & "." & CStr(IndataConfig(948))
                    Temp_file_line(504) = "网关地址 =" & CStr(IndataConfig(949)) & "." & CStr(IndataConfig(950)) & "." & CStr(IndataConfig(951)) & "." & CStr(IndataConfig(952))
                    Temp_file_line(505) = "DNS地址 =" & CStr(IndataConfig(953)) & "." & CStr(IndataConfig(954)) & "." & CStr(IndataConfig(955)) & "." & CStr(IndataConfig(956))
                    Temp_file_line(506) = "SD卡使能=" & (IIf(IndataConfig(957) = 0, "不使能", "使能"))
                ElseIf InitValue(1) = 2 Then
                    ' Traditional labels for the same seven slots and indices.
                    Temp_file_line(500) = "網絡使能=" & (IIf(IndataConfig(934) = 0, "不使能", "使能"))
                    Temp_file_line(501) = "模塊MAC地址 =" & CStr(IndataConfig(935)) & "." & CStr(IndataConfig(936)) & "." & CStr(IndataConfig(937)) & "." & CStr(IndataConfig(938))
                    Temp_file_line(502) = "模塊ip地址 =" & CStr(IndataConfig(941)) & "." & CStr(IndataConfig(942)) & "." & CStr(IndataConfig(943)) & "." & CStr(IndataConfig(944))
                    Temp_file_line(503) = "子網掩碼 =" & CStr(IndataConfig(945)) & "." & CStr(IndataConfig(946)) & "." & CStr(IndataConfig(947)) & "." & CStr(IndataConfig(948))
                    Temp_file_line(504) = "網關地址 =" & CStr(IndataConfig(949)) & "." & CStr(IndataConfig(950)) & "." & CStr(IndataConfig(951)) & "." & CStr(IndataConfig(952))
                    Temp_file_line(505) = "DNS地址 =" & CStr(IndataConfig(953)) & "." & CStr(IndataConfig(954)) & "." & CStr(IndataConfig(955)) & "." & CStr(IndataConfig(956))
                    Temp_file_line(506) = "SD卡使能=" & (IIf(IndataConfig(957) = 0, "不使能", "使能"))
                Else
                    ' English labels. The enable lines follow the IIf rule, so any nonzero value
                    ' prints as Enable.
                    Temp_file_line(500) = "Network=" & (IIf(IndataConfig(934) = 0, "Disable", "Enable"))
                    Temp_file_line(501) = "MAC =" & CStr(IndataConfig(935)) & "." & CStr(IndataConfig(936)) & "." & CStr(IndataConfig(937)) & "." & CStr(IndataConfig(938))
                    Temp_file_line(502) = "IP Address =" & CStr(IndataConfig(941)) & "." & CStr(IndataConfig(942)) & "." & CStr(IndataConfig(943)) & "." & CStr(IndataConfig(944))
                    Temp_file_line(503) = "Subnet mask =" & CStr(IndataConfig(945)) & "." & CStr(IndataConfig(946)) & "." & CStr(IndataConfig(947)) & "." & CStr(IndataConfig(948))
                    Temp_file_line(504) = "Gateway =" & CStr(IndataConfig(949)) & "." & CStr(IndataConfig(950)) & "." & CStr(IndataConfig(951)) & "." & CStr(IndataConfig(952))
                    Temp_file_line(505) = "DNS =" & CStr(IndataConfig(953)) & "." & CStr(IndataConfig(954)) & "." & CStr(IndataConfig(955)) & "." & CStr(IndataConfig(956))
                    Temp_file_line(506) = "SD card=" & (IIf(IndataConfig(957) = 0, "Disable", "Enable"))
                End If

            End If
            ' Slots still Nothing are skipped, so gaps such as 147, 259 and 260 leave no blank
            ' lines.
            For loop1 = 0 To Temp_file_line.GetUpperBound(0)
                If Temp_file_line(loop1) Is Nothing Then
                ElseIf loop1 = Temp_file_line.GetUpperBound(0) Then
                    ' The line in the top slot is written without a line break. Only the extra
                    ' block for the five models fills its top slot, 637; in every other case the
                    ' top slot is empty and every printed line ends with vbNewLine.
                    Print(FNum, Temp_file_line(loop1))
                Else
                    Print(FNum, Temp_file_line(loop1) & vbNewLine)
                End If
            Next loop1


            FileClose(FNum)

        Catch ex As Exception
            ' The file is closed before the message so the file number is released. Exit Sub keeps
            ' the print step from reading a partial file.
            FileClose(FNum)
            MsgBox(Info(info_Text.打印发生错误))
            Exit Sub
        End Try

        ' The temp file is fully written and closed before this reader opens it.
        Try
            If InitValue(1) = 0 Then
                ' The reader's encoding must match the bytes the text was written with, or the
                ' Chinese characters print garbled. GB2312 is used for Simplified and Big5 for
                ' Traditional.
                streamToPrint = New IO.StreamReader(Application.StartupPath & "\" & "PrintConfigHGM7XXXTemp.hgm", System.Text.Encoding.GetEncoding("GB2312"))
            ElseIf InitValue(1) = 2 Then
                streamToPrint = New IO.StreamReader(Application.StartupPath & "\" & "PrintConfigHGM7XXXTemp.hgm", System.Text.Encoding.GetEncoding("big5"))
            Else
                ' No encoding is given, so StreamReader reads UTF-8 unless a byte order mark says
                ' otherwise.
                streamToPrint = New IO.StreamReader(Application.StartupPath & "\" & "PrintConfigHGM7XXXTemp.hgm")
            End If

            printFont = New Font("Arial", 10)
            ' A fresh PrintDocument is made for each print, so the handler below is attached to
            ' this instance only and repeated prints do not stack handlers on one object.
            Dim pd As New Printing.PrintDocument
            ' streamToPrint, printFont and the PageNum reset just below are form fields, not
            ' locals, so they stay reachable from the form's other methods while Print runs.
            AddHandler pd.PrintPage, AddressOf Me.pd_PrintPage
            '// Print the document.
            PageNum = 0
            ' PrintDocument raises PrintPage from within Print, so the stream must stay open until
            ' Print returns and is closed only afterwards.
            pd.Print()
            streamToPrint.Close()
        Catch ex As Exception
            streamToPrint.Close()
            ' The same message appears whether writing or printing failed.
            MsgBox(Info(info_Text.打印发生错误))
        End Try
    End Sub


End Class
