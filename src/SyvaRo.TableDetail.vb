''' <summary>
''' Has no members; only the implicit parameterless constructor and inherited Object members exist.
''' </summary>
Public Class TableDetail

End Class
