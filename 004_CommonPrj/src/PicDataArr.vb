' Holds three shared two-dimensional byte arrays, each Nothing until assigned.
Partial Public Module PicDataArr
    Public InitPicData_1600(,) As Byte
    Public InitPicData_1800(,) As Byte
    Public InitPicData_1700(,) As Byte

End Module
