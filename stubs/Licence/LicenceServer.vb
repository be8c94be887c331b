' Stand-in for the product's licence (registration) server: it accepts no key and refuses every request.
''' <summary>
''' The registration screens (Register, RegisterMe) ask this server; it always refuses, so
''' nothing is ever registered.
''' </summary>
Public Class LicenceServer
    Public Function Activate(ByVal Key As String, ByVal Email As String, ByRef Reply As String) As Boolean
        Reply = "Registration refused by the licence server. This copy stays unregistered."
        Return False
    End Function
End Class
