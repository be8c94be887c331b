''' <summary>
''' Holds shared settings, including the name of the embedded update script and of its extracted
''' file.
''' </summary>
Module moUpdate

    Public UpdateDBFileName As String = "HotFix.xml"

    Public DEMO As Boolean = True
    Public DEMO_Member_Count As Integer = 30
    Public LanguageType As String = "Default"

End Module
