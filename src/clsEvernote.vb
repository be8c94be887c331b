' Declares a class with no members, so it contributes no behavior.
Imports System.Data.SqlClient

Public Class clsEvernote


End Class
