''' <summary>
''' Holders of the program's shared resources (the window icon that LoadIcon reads): each class
''' names its .resx, as moPublicFunction's resource managers ask for them.
''' </summary>
Public Class myResource
End Class

Public Class PeopleAppsResource
End Class
