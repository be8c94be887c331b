' Sets up the main ribbon form in two stages. The constructor registers skins, applies the saved
' theme and reads an optional oem.txt from the current directory to adjust branding. The Load
' handler then resolves a connection string, opens the shared connection gCnnPCE, offers a first
' database setup when needed and always shows the login dialog. Only after login does it load the
' user, branch, permissions and options, and adapt ribbon buttons to settings flags and the
' reorder count.
Imports DevExpress.XtraBars
Imports DevExpress.XtraEditors
Imports System.Data.SqlClient
Imports DevExpress.UserSkins
Imports DevExpress.Skins

Imports DevExpress.Utils.Menu
Partial Public Class Main
    Inherits DevExpress.XtraEditors.XtraForm

    Private daStock As New clsStock
    Public Sub New()
        ' The skins are registered before InitializeComponent so the saved theme name can refer to
        ' a bonus or Office skin.
        DevExpress.UserSkins.BonusSkins.Register()
        DevExpress.UserSkins.OfficeSkins.Register()
        SkinManager.EnableFormSkins()
        InitializeComponent()
        DefaultLookAndFeel1.LookAndFeel.SkinName = My.Settings.Theme

        If System.IO.File.Exists(Environment.CurrentDirectory & "\oem.txt") Then
            Dim srtmp As New System.IO.StreamReader(Environment.CurrentDirectory & "\oem.txt")

            ' The Using block disposes the reader even if the read throws.
            Using (srtmp)
                moPublicValue.CurrOEMStr = srtmp.ReadToEnd()
            End Using

            ' Branding changes only when the file's whole content equals this exact string,
            ' including any trailing newline.
            Select Case moPublicValue.CurrOEMStr

                Case "900241237869809JKLSJDF1293809SDFLSKDJFL234K3"
                    btnAboutO3.Visibility = BarItemVisibility.Never
                    RibbonPage_FNB.Visible = False
                    Me.Text = "Bluecrest Suite 4.1.1128"

            End Select
        End If

    End Sub

    Private Sub Main_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            LoadIcon(Me)
            ' If creating this folder fails, the message is shown and loading goes on to the
            ' connection string.
            Try
                If System.IO.Directory.Exists("C:\Program Files\Common Files\SYVARO") = False Then
                    System.IO.Directory.CreateDirectory("C:\Program Files\Common Files\SYVARO")

                End If
            Catch ex As Exception
                MsgBox(ex.Message, MsgBoxStyle.Information)
            End Try
            ' On the first launch the flag is set and saved, so later launches see True.
            If My.Settings.firstrun = False Then
                My.Settings.firstrun = True
                My.Settings.Save()

            Else

            End If

            ' If the setting is empty, the server dialog is shown. Otherwise the saved string
            ' becomes gConnectionStr.
            If My.Settings.Conn.ToString = "" Then
                Dim frm As New SQLServer
                frm.ShowDialog()

            Else
                gConnectionStr = My.Settings.Conn
            End If
            gCnnPCE = New SqlConnection(gConnectionStr)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information)
            ' The connection is still built here, so the Open below always has an object to work
            ' on.
            gCnnPCE = New SqlConnection(gConnectionStr)
        End Try

        Try
            gCnnPCE.Open()
            btnServerConnected.Enabled = True
            btnServerConnected.Caption = "Server Connected"
            ' The restriction array is catalog, owner, table and type. Zero rows means no table
            ' named Version exists.
            If gCnnPCE.GetSchema("Tables", New String() {Nothing, Nothing, "Version", Nothing}).Rows.Count = 0 Then FirstDBUpdate.ShowDialog() ' new, empty database: HotFix.xml schema first
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation)
            ' Once this disabled-login dialog closes, execution falls through to the normal login
            ' dialog below.
            Dim frm As New Login
            frm.btnLogin.Enabled = False
            frm.ShowDialog()
        End Try
        Dim frmL As New Login
        frmL.ShowDialog()
        btnUserName.Caption = moPublicValue.CurrUserName
        Dim oCompanyProfile As New clsCompanyProfile
        moPublicValue.CurrBrandID = oCompanyProfile.GetBranchID()

        UserInterfaceAuthorize()
        VersionControl()
        moOptionSetting.LoadOptionSetting()
        If My.Settings.moGartaNia = True Then
            btnTable.Visibility = BarItemVisibility.Always
            btnTableList.Visibility = BarItemVisibility.Always
        End If

        ' In this mode the common sales-order buttons are swapped for their alternatives, and
        ' receive and adjustment are relabelled Stock-In and Stock-Out.
        If My.Settings.moOOS = True Then
            btnSalesOrder.Visibility = BarItemVisibility.Always
            btnCollection.Visibility = BarItemVisibility.Always
            btnSalesOrder_Common.Visibility = BarItemVisibility.Never
            btnSalesOrderRecords.Visibility = BarItemVisibility.Never
            btnDailyCollection.Visibility = BarItemVisibility.Always


            btnReceive.Caption = "Stock-In"
            btnReceiveBySerialNo.Caption = "Stock-In Serial No"
            btnReceiveRecords.Caption = "Stock-In Records"
            btnAdjustment.Caption = "Stock-Out"
            btnAdjustmentRecord.Caption = "Stock-Out Records"
        End If
        Dim i As Integer = daStock.GetReOrderItem()

        ' The caption changes only for a positive count, for example 3 gives " Shortage (3)". A
        ' count of zero keeps the existing caption.
        If i > 0 Then
            btnReOrder.Caption = " Shortage (" & i & ")"
        End If
        cboDefaultSales.EditValue = My.Settings.DefaultSalesPanel

    End Sub

End Class
