' Builds the Order form with per-instance helper objects and empty data tables, and frees designer
' components on disposal.
Partial Public Class Order
    Inherits DevExpress.XtraEditors.XtraForm

    'Required by the Windows Form Designer

    Private daCode As New clsCode
    Private daCustomer As New clsCustomer
    Private daItem As New clsItem
    Private daSalesOrder As New clsSalesOrder
    Private daSales As New clsSales
    Private daMember As New clsMemberFunc
    Private dtDetail As New DataTable
    Private dtTempDetail As New DataTable

    Private dtTempMaster As New DataTable

    ''' <summary>
    ''' Field initializers run before InitializeComponent, so helpers and tables already exist
    ''' during designer setup.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Components are released only when disposing is True; base cleanup always runs.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

End Class
