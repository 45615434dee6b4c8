<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class About
    Inherits System.Windows.Forms.Form

    'Form esegue l'override del metodo Dispose per pulire l'elenco dei componenti.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Richiesto da Progettazione Windows Form
    Private components As System.ComponentModel.IContainer

    'NOTA: la procedura che segue è richiesta da Progettazione Windows Form
    'Può essere modificata in Progettazione Windows Form.  
    'Non modificarla nell'editor del codice.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.EvolveThemeControl1 = New MultiThreading_Test.EvolveThemeControl()
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        Me.EvolveControlBox1 = New MultiThreading_Test.EvolveControlBox()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.EvolveThemeControl1.SuspendLayout()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'EvolveThemeControl1
        '
        Me.EvolveThemeControl1.BorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.EvolveThemeControl1.Colors = New MultiThreading_Test.Bloom(-1) {}
        Me.EvolveThemeControl1.Controls.Add(Me.PictureBox2)
        Me.EvolveThemeControl1.Controls.Add(Me.EvolveControlBox1)
        Me.EvolveThemeControl1.Controls.Add(Me.PictureBox1)
        Me.EvolveThemeControl1.Controls.Add(Me.Label2)
        Me.EvolveThemeControl1.Controls.Add(Me.Label1)
        Me.EvolveThemeControl1.Customization = ""
        Me.EvolveThemeControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.EvolveThemeControl1.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.EvolveThemeControl1.Image = Nothing
        Me.EvolveThemeControl1.Location = New System.Drawing.Point(0, 0)
        Me.EvolveThemeControl1.MinimumSize = New System.Drawing.Size(80, 55)
        Me.EvolveThemeControl1.Movable = True
        Me.EvolveThemeControl1.Name = "EvolveThemeControl1"
        Me.EvolveThemeControl1.NoRounding = False
        Me.EvolveThemeControl1.Sizable = True
        Me.EvolveThemeControl1.Size = New System.Drawing.Size(434, 146)
        Me.EvolveThemeControl1.SmartBounds = True
        Me.EvolveThemeControl1.StartPosition = System.Windows.Forms.FormStartPosition.WindowsDefaultLocation
        Me.EvolveThemeControl1.TabIndex = 0
        Me.EvolveThemeControl1.Text = "EvolveThemeControl1"
        Me.EvolveThemeControl1.TransparencyKey = System.Drawing.Color.Fuchsia
        Me.EvolveThemeControl1.Transparent = False
        '
        'PictureBox2
        '
        Me.PictureBox2.BackColor = System.Drawing.Color.Transparent
        Me.PictureBox2.BackgroundImage = My.Resources.logov2
        Me.PictureBox2.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.PictureBox2.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PictureBox2.Location = New System.Drawing.Point(145, 84)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(225, 59)
        Me.PictureBox2.TabIndex = 36
        Me.PictureBox2.TabStop = False
        '
        'EvolveControlBox1
        '
        Me.EvolveControlBox1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.EvolveControlBox1.Colors = New MultiThreading_Test.Bloom(-1) {}
        Me.EvolveControlBox1.Customization = ""
        Me.EvolveControlBox1.Font = New System.Drawing.Font("Verdana", 8.0!)
        Me.EvolveControlBox1.Image = Nothing
        Me.EvolveControlBox1.Location = New System.Drawing.Point(367, 2)
        Me.EvolveControlBox1.MaxButton = False
        Me.EvolveControlBox1.MinButton = True
        Me.EvolveControlBox1.Name = "EvolveControlBox1"
        Me.EvolveControlBox1.NoRounding = False
        Me.EvolveControlBox1.Size = New System.Drawing.Size(66, 16)
        Me.EvolveControlBox1.TabIndex = 35
        Me.EvolveControlBox1.Text = "EvolveControlBox1"
        Me.EvolveControlBox1.Transparent = False
        '
        'PictureBox1
        '
        Me.PictureBox1.BackColor = System.Drawing.Color.Transparent
        Me.PictureBox1.BackgroundImage = My.Resources.PngIco
        Me.PictureBox1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.PictureBox1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PictureBox1.Location = New System.Drawing.Point(6, 37)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(98, 97)
        Me.PictureBox1.TabIndex = 4
        Me.PictureBox1.TabStop = False
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.DodgerBlue
        Me.Label2.Location = New System.Drawing.Point(147, 61)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(216, 15)
        Me.Label2.TabIndex = 3
        Me.Label2.Text = "Developed by Luca Bianchi - 1 Build | 19/07/12"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.White
        Me.Label1.Location = New System.Drawing.Point(110, 39)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(304, 20)
        Me.Label1.TabIndex = 2
        Me.Label1.Text = "Cpu MultiThreading Test V 0.1 [Beta]"
        '
        'About
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.ClientSize = New System.Drawing.Size(434, 146)
        Me.Controls.Add(Me.EvolveThemeControl1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.MaximizeBox = False
        Me.MinimumSize = New System.Drawing.Size(80, 55)
        Me.Name = "About"
        Me.Text = "About"
        Me.TransparencyKey = System.Drawing.Color.Fuchsia
        Me.EvolveThemeControl1.ResumeLayout(False)
        Me.EvolveThemeControl1.PerformLayout()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents EvolveThemeControl1 As MultiThreading_Test.EvolveThemeControl
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents EvolveControlBox1 As MultiThreading_Test.EvolveControlBox
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Private WithEvents Label2 As System.Windows.Forms.Label
End Class
