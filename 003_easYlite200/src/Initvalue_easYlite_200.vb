''' <summary>
''' Builds BigConfig_Module from the default values in InitValue_Module, under the name
''' "Config_Module".
''' </summary>
Module Initvalue_easYlite_200
    '*******模块配置的初始值*******************
    Public InitValue_Module() As UInt16 = {1, 3, 1, 0, 0}

    ''' <summary>
    ''' Each call replaces BigConfig_Module with a new BigConfig instance.
    ''' </summary>
    Public Sub SetInitvalue()

        '配置模块的List
        BigConfig_Module = New BigConfig(InitValue_Module, Addr_Config_Module, Config_Module.总数, "Config_Module")

    End Sub
End Module
