''' <summary>What a node of the HMI page editor's tree places on a page; kept in TreeNode.Tag and DefineRow_X400.NodeType.</summary>
Public Enum Enum_NodeType
    NoDragMove
    StatusRow
    FullPage_Alarm
    FullPage_UserPage
    FullRow_Str
    FullRow_Icon
    FullRow_Value
    HalfRow_Str
    HalfRow_Icon
    HalfRow_Value
End Enum

''' <summary>The kind of a DefinePage_X400; NormalPage holds rows, NewPage is the trailing placeholder.</summary>
Public Enum Enum_PageType
    NormalPage
    NewPage
    FullPage_Alarm
    FullPage_UserPage
End Enum

''' <summary>The Modbus function codes BigConfig passes to ReadWriteData.</summary>
Public Enum Enum_Command As Byte
    读取数据_03 = 3
    写入单个数据_06 = 6
End Enum
