''' <summary>
''' Fills the about dialog when it loads, using assembly info and the shared settings object P from
''' the _program module. Its two link labels open web pages by passing an address from P to
''' Process.Start as the file name. OK only closes the form.
''' </summary>
Public Class About
    Private Sub About_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        Me.Text = "O programu"
        lblName.Text = Application.ProductName
        lblVer.Text = "Verze: " & P.verze
        lblCopy.Text = My.Application.Info.Copyright
        ' Takes the icon from Form1's default instance, so the dialog shows the main window's
        ' image.
        pic.Image = Form1.Icon.ToBitmap
        ' The label text and the lnk click target both come from P.www_page, so what is shown is
        ' what opens.
        lnk.Text = P.www_page
        lnkProdukt.Text = "Webová stránka programu"
    End Sub

    Private Sub lnkProdukt_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnkProdukt.LinkClicked
        Dim proc As New Process
        proc.StartInfo.FileName = P.www_programu
        proc.Start()
    End Sub

    Private Sub lnk_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnk.LinkClicked
        Dim proc As New Process
        proc.StartInfo.FileName = P.www_page
        proc.Start()
    End Sub

    Private Sub cmdOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdOk.Click
        Me.Close()
    End Sub
End Class
