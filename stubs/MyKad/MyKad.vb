' Stand-in for the MyKad smart-card reader library (a device): this machine has no card reader,
' so the reader list is always empty and the smart-card code answers "no readers".
Public Class MyKad
    ''' <summary>The PC/SC answer when no reader is attached.</summary>
    Public Const SCARD_E_NO_READERS_AVAILABLE As Integer = &H8010002E

    ''' <summary>Fills readers with the names of the attached readers; returns a PC/SC result code.</summary>
    Public Shared Function GetReaders(ByRef readers As Char()()) As Integer
        readers = New Char(-1)() {}
        Return SCARD_E_NO_READERS_AVAILABLE
    End Function
End Class
