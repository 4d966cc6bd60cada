Public Class about

    Public GuiVersionSuffix As String = ""

    Public GuiSupplier As String = ""
    Public GuiTitle As String = ""

    Public Sub New()
        InitializeComponent()


    End Sub

    ''' <summary>
    ''' With a supplier set, the model label is blanked, so only serial number and firmware identify
    ''' the device.
    ''' </summary>
    Public Shadows Sub Show(ByVal model As String, ByVal SN As String, ByVal version As String)
        If (GuiSupplier = "") Then
            lblModel.Text = model
        Else
            lblModel.Text = ""
        End If
        lblSN.Text = SN
        lblfv.Text = version

        ' Appends to the label's current text, so each call to either Show adds the suffix once
        ' more.
        lblGuiVersion.Text = lblGuiVersion.Text + " " + GuiVersionSuffix

        ApplyGuiSupplier()
        MyBase.Show()
    End Sub

    Public Shadows Sub Show()
        If (GuiSupplier = "") Then
            lblModel.Text = "(no device connected)"
        Else
            lblModel.Text = ""
        End If
        lblSN.Text = "(no device connected)"
        lblfv.Text = "(no device connected)"

        lblGuiVersion.Text = lblGuiVersion.Text + " " + GuiVersionSuffix

        ApplyGuiSupplier()

        MyBase.Show()
    End Sub

    ''' <summary>
    ''' The link only acts without a supplier, because ApplyGuiSupplier empties its text otherwise.
    ''' </summary>
    Private Sub LinkLabel1_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel1.LinkClicked
        If (GuiSupplier = "") Then
            Process.Start("http://www.alrolor.example")
        End If
    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        Close()
    End Sub

    ''' <summary>
    ''' Both Show overloads read this value, so it takes effect only if set before Show.
    ''' </summary>
    Public Sub SetGuiSupplier(ByVal GuiSupplier As String)
        Me.GuiSupplier = GuiSupplier
        Me.GuiTitle = Me.GuiTitle
    End Sub

    Private Sub ApplyGuiSupplier()
        If (GuiSupplier <> "") Then
            PictureBox1.BackgroundImage = Nothing
            lblAddress.Text = ""
            LinkLabel1.Text = ""
            lblCopyright.Text = ""
            lblTitle.Text = GuiSupplier
            Me.Icon = Nothing

            Label6.Text = "Device Info:"
        End If
    End Sub

End Class
