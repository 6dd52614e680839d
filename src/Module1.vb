''' <summary>
''' Holds two program-wide text settings in Setting.ini beside the executable, under the section
''' "Genral"; each getter reads through the shared ini instance, passing a Persian text as the last
''' argument, and each setter writes the value straight back.
''' </summary>
Module Module1
    Public ini As New INIAccess
    Public inipath As String = Application.StartupPath + "\Setting.ini"
    Public Property edare_name As String
        Get
            Return ini.INIRead(inipath, "Genral", "edare_name", "اداره آموزش و پرورش شهرستان")
        End Get
        Set(ByVal value As String)
            ini.INIWrite(inipath, "Genral", "edare_name", value)

        End Set
    End Property
    Public Property madrase_name As String
        Get
            Return ini.INIRead(inipath, "Genral", "madrase_name", "دبیرستان غیرانتفاهی")
        End Get
        Set(ByVal value As String)
            ini.INIWrite(inipath, "Genral", "madrase_name", value)

        End Set
    End Property
End Module
