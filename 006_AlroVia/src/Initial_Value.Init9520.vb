' Loads a fixed block of default values into InitConfig, starting at index 504. The block is eight
' consecutive records of 15 slots each, so it covers indices 504 through 623. In each record, slot
' 0 holds a per-record value and slots 1–3 hold small numbers, either 0,0,0 or 0,0,3,4 across
' slots 1–4. Slot 4 holds 20, and slots 10 through 14 of the record hold 8224. Nothing is read or
' returned; callers only see the effect through InitConfig afterwards.
Option Explicit On


Partial Module Initial_Value
    Public Sub InitHGM9520()

        ' Every write is addressed as base plus offset, so changing this one value relocates the
        ' whole 120-slot block without touching the offsets.
        Dim ByteAddr As Long

        ' With base 504 the offsets 0 to 119 land on indices 504 to 623, so InitConfig must accept
        ' index 623 or the last writes fail.
        ByteAddr = 504&
        ' Record layout, repeated every 15 offsets: the lead value here, three more numeric slots,
        ' the slot marked skip, then ten slots all set to 8224.
        InitConfig(ByteAddr + 0) = 28&
        InitConfig(ByteAddr + 1) = 0&
        InitConfig(ByteAddr + 2) = 0&
        InitConfig(ByteAddr + 3) = 0&
        ' The skip slot is written as a plain 20 without the & suffix, unlike its neighbours; it
        ' is widened to the element type on assignment.
        InitConfig(ByteAddr + 4) = 20 'skip
        InitConfig(ByteAddr + 5) = 8224&
        InitConfig(ByteAddr + 6) = 8224&
        InitConfig(ByteAddr + 7) = 8224&
        InitConfig(ByteAddr + 8) = 8224&
        InitConfig(ByteAddr + 9) = 8224&
        InitConfig(ByteAddr + 10) = 8224&
        InitConfig(ByteAddr + 11) = 8224&
        InitConfig(ByteAddr + 12) = 8224&
        InitConfig(ByteAddr + 13) = 8224&
        InitConfig(ByteAddr + 14) = 8224&
        InitConfig(ByteAddr + 15) = 26&
        InitConfig(ByteAddr + 16) = 0&
        InitConfig(ByteAddr + 17) = 0&
        InitConfig(ByteAddr + 18) = 0&
        InitConfig(ByteAddr + 19) = 20 'skip
        InitConfig(ByteAddr + 20) = 8224&
        InitConfig(ByteAddr + 21) = 8224&
        InitConfig(ByteAddr + 22) = 8224&
        InitConfig(ByteAddr + 23) = 8224&
        InitConfig(ByteAddr + 24) = 8224&
        InitConfig(ByteAddr + 25) = 8224&
        InitConfig(ByteAddr + 26) = 8224&
        InitConfig(ByteAddr + 27) = 8224&
        InitConfig(ByteAddr + 28) = 8224&
        InitConfig(ByteAddr + 29) = 8224&
        ' Third record starts at offset 30, absolute index 534; its lead value is 27, following 28
        ' and 26 in the first two records.
        InitConfig(ByteAddr + 30) = 27&
        InitConfig(ByteAddr + 31) = 0&
        InitConfig(ByteAddr + 32) = 0&
        InitConfig(ByteAddr + 33) = 0&
        InitConfig(ByteAddr + 34) = 20 'skip
        InitConfig(ByteAddr + 35) = 8224&
        InitConfig(ByteAddr + 36) = 8224&
        InitConfig(ByteAddr + 37) = 8224&
        InitConfig(ByteAddr + 38) = 8224&
        InitConfig(ByteAddr + 39) = 8224&
        InitConfig(ByteAddr + 40) = 8224&
        InitConfig(ByteAddr + 41) = 8224&
        InitConfig(ByteAddr + 42) = 8224&
        InitConfig(ByteAddr + 43) = 8224&
        InitConfig(ByteAddr + 44) = 8224&
        ' Fourth record breaks the earlier pattern: its lead slot is 0 and slots 2 and 3 carry 3
        ' and 4, a shape repeated at offsets 75 and 90.
        InitConfig(ByteAddr + 45) = 0&
        InitConfig(ByteAddr + 46) = 0&
        InitConfig(ByteAddr + 47) = 3&
        InitConfig(ByteAddr + 48) = 4&
        InitConfig(ByteAddr + 49) = 20 'skip
        InitConfig(ByteAddr + 50) = 8224&
        InitConfig(ByteAddr + 51) = 8224&
        InitConfig(ByteAddr + 52) = 8224&
        InitConfig(ByteAddr + 53) = 8224&
        InitConfig(ByteAddr + 54) = 8224&
        InitConfig(ByteAddr + 55) = 8224&
        InitConfig(ByteAddr + 56) = 8224&
        InitConfig(ByteAddr + 57) = 8224&
        InitConfig(ByteAddr + 58) = 8224&
        InitConfig(ByteAddr + 59) = 8224&

        ' Fifth record at offset 60, absolute 564, goes back to a nonzero lead value with zeros in
        ' the next three slots.
        InitConfig(ByteAddr + 60) = 13&
        InitConfig(ByteAddr + 61) = 0&
        InitConfig(ByteAddr + 62) = 0&
        InitConfig(ByteAddr + 63) = 0&
        InitConfig(ByteAddr + 64) = 20 'skip
        InitConfig(ByteAddr + 65) = 8224&
        InitConfig(ByteAddr + 66) = 8224&
        InitConfig(ByteAddr + 67) = 8224&
        InitConfig(ByteAddr + 68) = 8224&
        InitConfig(ByteAddr + 69) = 8224&
        InitConfig(ByteAddr + 70) = 8224&
        InitConfig(ByteAddr + 71) = 8224&
        InitConfig(ByteAddr + 72) = 8224&
        InitConfig(ByteAddr + 73) = 8224&
        InitConfig(ByteAddr + 74) = 8224&
        ' Sixth record, offset 75 (absolute 579), copies the 0,0,3,4 shape of the fourth record
        ' exactly.
        InitConfig(ByteAddr + 75) = 0&
        InitConfig(ByteAddr + 76) = 0&
        InitConfig(ByteAddr + 77) = 3&
        InitConfig(ByteAddr + 78) = 4&
        InitConfig(ByteAddr + 79) = 20 'skip
        InitConfig(ByteAddr + 80) = 8224&
        InitConfig(ByteAddr + 81) = 8224&
        InitConfig(ByteAddr + 82) = 8224&
        InitConfig(ByteAddr + 83) = 8224&
        InitConfig(ByteAddr + 84) = 8224&
        InitConfig(ByteAddr + 85) = 8224&
        InitConfig(ByteAddr + 86) = 8224&
        InitConfig(ByteAddr + 87) = 8224&
        InitConfig(ByteAddr + 88) = 8224&
        InitConfig(ByteAddr + 89) = 8224&
        ' Seventh record, offset 90 (absolute 594), again uses the 0,0,3,4 shape.
        InitConfig(ByteAddr + 90) = 0&
        InitConfig(ByteAddr + 91) = 0&
        InitConfig(ByteAddr + 92) = 3&
        InitConfig(ByteAddr + 93) = 4&
        InitConfig(ByteAddr + 94) = 20 'skip
        InitConfig(ByteAddr + 95) = 8224&
        InitConfig(ByteAddr + 96) = 8224&
        InitConfig(ByteAddr + 97) = 8224&
        InitConfig(ByteAddr + 98) = 8224&
        InitConfig(ByteAddr + 99) = 8224&
        InitConfig(ByteAddr + 100) = 8224&
        InitConfig(ByteAddr + 101) = 8224&
        InitConfig(ByteAddr + 102) = 8224&
        InitConfig(ByteAddr + 103) = 8224&
        InitConfig(ByteAddr + 104) = 8224&


        ' Eighth and last record starts at offset 105, absolute 609; its 8224 run ends at offset
        ' 119, absolute 623, the top of the block.
        InitConfig(ByteAddr + 105) = 15 '"Starter Input"
        InitConfig(ByteAddr + 106) = 0&
        InitConfig(ByteAddr + 107) = 0&
        InitConfig(ByteAddr + 108) = 0&
        InitConfig(ByteAddr + 109) = 20 'skip
        InitConfig(ByteAddr + 110) = 8224&
        InitConfig(ByteAddr + 111) = 8224&
        InitConfig(ByteAddr + 112) = 8224&
        InitConfig(ByteAddr + 113) = 8224&
        InitConfig(ByteAddr + 114) = 8224&
        InitConfig(ByteAddr + 115) = 8224&
        InitConfig(ByteAddr + 116) = 8224&
        InitConfig(ByteAddr + 117) = 8224&
        InitConfig(ByteAddr + 118) = 8224&
        InitConfig(ByteAddr + 119) = 8224&


    End Sub

End Module
