''' <summary>
''' Holds a shared report ID and one report designer form, program-wide.
''' </summary>
Module moReport
    Public intReportID As Integer
    Public Designer As DevExpress.XtraReports.UserDesigner.XRDesignFormEx
End Module
