''' <summary>
''' About dialog that fills its labels from SoftwareInfo on load, takes the main form's background
''' and locks its size, and opens a forum page when the second picture box is clicked.
''' </summary>
Public Class About


    Private Sub About_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Icon = My.Resources.Ico
        Me.EvolveThemeControl1.Sizable = False
        Me.Label1.Text = SoftwareInfo.TitoloCompleto
        Me.Label2.Text = "Developed by " & SoftwareInfo.Autore & " - " & SoftwareInfo.BuildNumber & "° Release | " & SoftwareInfo.DataBuild
        Me.BackgroundImage = Form1.BackgroundImage
        ' Max and min set to the same current size pin the window's size.
        Me.MaximumSize = Me.Size
        Me.MinimumSize = Me.Size
        Me.SizeGripStyle = Windows.Forms.SizeGripStyle.Hide
    End Sub

    Private Sub PictureBox2_Click(sender As System.Object, e As System.EventArgs) Handles PictureBox2.Click
        ' Process.Start gives the address to the shell, which opens it in the default handler.
        System.Diagnostics.Process.Start("http://www.forum.example/forum/")
    End Sub
End Class
