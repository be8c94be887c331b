''' <summary>
''' Holds one program-wide student ID integer, which starts at zero until set.
''' </summary>
Module moStudent

    Public PS_StudentID As Integer
   
End Module
