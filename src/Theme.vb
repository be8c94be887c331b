''' <summary>
''' Lets the user choose a skin for the DevExpress default look and feel, try it out and keep it in
''' application settings. On load the form applies the saved skin name and fills the combo box with
''' a fixed list of names. Preview applies the combo text for now, Save writes it to My.Settings and
''' applies it, and closing reapplies whatever the setting holds. Because the FormClosed handler
''' runs on every close, a previewed skin lasts only if Save ran first.
''' </summary>
Public Class Theme

    Private Sub Theme_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        moPublicFunction.LoadIcon(Me)
        DefaultLookAndFeel1.LookAndFeel.SkinName = My.Settings.Theme
        ' The saved name is shown as text before the list is filled, so the box displays it even
        ' when it is not one of the names added below.
        cboTheme.Text = My.Settings.Theme

        ' Each entry is later assigned verbatim to SkinName, so its spelling must match a
        ' registered skin name.
        cboTheme.Properties.Items.Add("DevExpress Style")
        cboTheme.Properties.Items.Add("Caramel")
        cboTheme.Properties.Items.Add("Money Twins")
        cboTheme.Properties.Items.Add("Lilian")
        cboTheme.Properties.Items.Add("DevExpress Dark Style")
        cboTheme.Properties.Items.Add("iMaginary")
        cboTheme.Properties.Items.Add("Black")
        cboTheme.Properties.Items.Add("Blue")
        cboTheme.Properties.Items.Add("Coffee")
        cboTheme.Properties.Items.Add("Liquid Sky")
        cboTheme.Properties.Items.Add("London Liquid Sky")
        cboTheme.Properties.Items.Add("Glass Oceans")
        cboTheme.Properties.Items.Add("Stardust")
        cboTheme.Properties.Items.Add("Xmas 2008 Blue")
        cboTheme.Properties.Items.Add("Valentine")
        cboTheme.Properties.Items.Add("McSkin")
        cboTheme.Properties.Items.Add("Summer 2008")
        cboTheme.Properties.Items.Add("Pumpkin")
        cboTheme.Properties.Items.Add("Dark Side")
        cboTheme.Properties.Items.Add("Springtime")
        cboTheme.Properties.Items.Add("Darkroom")
        cboTheme.Properties.Items.Add("Foggy")
        cboTheme.Properties.Items.Add("High Contrast")
        cboTheme.Properties.Items.Add("Seven")
        cboTheme.Properties.Items.Add("Seven Classic")
        cboTheme.Properties.Items.Add("Sharp")
        cboTheme.Properties.Items.Add("Sharp Plus")
        cboTheme.Properties.Items.Add("The Asphalt World")
        cboTheme.Properties.Items.Add("Blueprint")
        cboTheme.Properties.Items.Add("Whiteprint")
        cboTheme.Properties.Items.Add("VS2010")
        cboTheme.Properties.Items.Add("Office 2007 Blue")
        cboTheme.Properties.Items.Add("Office 2007 Black")
        cboTheme.Properties.Items.Add("Office 2007 Silver")
        cboTheme.Properties.Items.Add("Office 2007 Green")
        cboTheme.Properties.Items.Add("Office 2007 Pink")
        cboTheme.Properties.Items.Add("Office 2010 Blue")
        cboTheme.Properties.Items.Add("Office 2010 Black")
        cboTheme.Properties.Items.Add("Office 2010 Silver")
    End Sub

    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        ' The setting is written before Me.Close because FormClosed reapplies My.Settings.Theme;
        ' in the other order the new skin would be replaced by the old one.
        My.Settings.Theme = cboTheme.Text
        My.Settings.Save()
        DefaultLookAndFeel1.LookAndFeel.SkinName = cboTheme.Text
        Me.Close()
    End Sub
    Private Sub cboTheme_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboTheme.SelectedIndexChanged
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    Private Sub Theme_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        ' Only Save writes the setting, so a skin that was just previewed gives way to the saved one.
        DefaultLookAndFeel1.LookAndFeel.SkinName = My.Settings.Theme
    End Sub
    Private Sub btnPreview_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPreview.Click
        ' An empty box leaves the current skin in place instead of assigning an empty skin name.
        If cboTheme.Text <> "" Then
            DefaultLookAndFeel1.LookAndFeel.SkinName = cboTheme.Text
        End If

    End Sub
End Class
