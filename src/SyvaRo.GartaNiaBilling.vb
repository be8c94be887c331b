''' <summary>
''' Defines no members, so instances carry no state or behavior of their own.
''' </summary>
Public Class GartaNiaBilling

End Class
