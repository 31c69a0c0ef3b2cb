Partial Class Form1
    Inherits System.Windows.Forms.Form

#Region "Windows Form Designer generated code "

    'Form overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents TextBox2 As System.Windows.Forms.TextBox
    Friend WithEvents textbox1 As System.Windows.Forms.RichTextBox
    Friend WithEvents banner As System.Windows.Forms.PictureBox
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents rdoSoraniLatini As System.Windows.Forms.RadioButton
    Friend WithEvents rdoLatiniSorani As System.Windows.Forms.RadioButton
    Friend WithEvents rchLatini As System.Windows.Forms.RichTextBox
    Friend WithEvents rchSorani As System.Windows.Forms.RichTextBox
    Friend WithEvents pnlPit As System.Windows.Forms.Panel
    Friend WithEvents SaveFileDialog1 As System.Windows.Forms.SaveFileDialog
    Friend WithEvents lblSL As System.Windows.Forms.Label
    Friend WithEvents lblLatSo As System.Windows.Forms.Label
    Friend WithEvents btnSave As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents btnSorani2Latini As System.Windows.Forms.Button
    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.TextBox2 = New System.Windows.Forms.TextBox
        Me.textbox1 = New System.Windows.Forms.RichTextBox
        Me.rchLatini = New System.Windows.Forms.RichTextBox
        Me.rchSorani = New System.Windows.Forms.RichTextBox
        Me.banner = New System.Windows.Forms.PictureBox
        Me.Button1 = New System.Windows.Forms.Button
        Me.Label2 = New System.Windows.Forms.Label
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.rdoSoraniLatini = New System.Windows.Forms.RadioButton
        Me.rdoLatiniSorani = New System.Windows.Forms.RadioButton
        Me.pnlPit = New System.Windows.Forms.Panel
        Me.SaveFileDialog1 = New System.Windows.Forms.SaveFileDialog
        Me.lblSL = New System.Windows.Forms.Label
        Me.lblLatSo = New System.Windows.Forms.Label
        Me.btnSave = New System.Windows.Forms.Button
        Me.Label1 = New System.Windows.Forms.Label
        Me.btnSorani2Latini = New System.Windows.Forms.Button
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog
        Me.Panel1.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.GroupBox1)
        Me.Panel1.Location = New System.Drawing.Point(8, 96)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(624, 336)
        Me.Panel1.TabIndex = 2
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.textbox1)
        Me.GroupBox1.Controls.Add(Me.TextBox2)
        Me.GroupBox1.Controls.Add(Me.rchLatini)
        Me.GroupBox1.Controls.Add(Me.rchSorani)
        Me.GroupBox1.Location = New System.Drawing.Point(0, 0)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(624, 336)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Text"
        '
        'textbox1
        '
        Me.textbox1.Font = New System.Drawing.Font("Tahoma", 12.0!)
        Me.textbox1.Location = New System.Drawing.Point(8, 16)
        Me.textbox1.Name = "textbox1"
        Me.textbox1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.textbox1.Size = New System.Drawing.Size(608, 152)
        Me.textbox1.TabIndex = 0
        Me.textbox1.Text = ""
        '
        'TextBox2
        '
        Me.TextBox2.Font = New System.Drawing.Font("Tahoma", 12.0!)
        Me.TextBox2.Location = New System.Drawing.Point(8, 176)
        Me.TextBox2.Multiline = True
        Me.TextBox2.Name = "TextBox2"
        Me.TextBox2.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.TextBox2.Size = New System.Drawing.Size(608, 152)
        Me.TextBox2.TabIndex = 1
        Me.TextBox2.Text = ""
        '
        'rchLatini
        '
        Me.rchLatini.Font = New System.Drawing.Font("Tahoma", 12.0!)
        Me.rchLatini.Location = New System.Drawing.Point(8, 16)
        Me.rchLatini.Name = "rchLatini"
        Me.rchLatini.Size = New System.Drawing.Size(608, 152)
        Me.rchLatini.TabIndex = 2
        Me.rchLatini.Text = ""
        '
        'rchSorani
        '
        Me.rchSorani.Font = New System.Drawing.Font("Tahoma", 12.0!)
        Me.rchSorani.Location = New System.Drawing.Point(8, 176)
        Me.rchSorani.Name = "rchSorani"
        Me.rchSorani.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.rchSorani.Size = New System.Drawing.Size(608, 152)
        Me.rchSorani.TabIndex = 3
        Me.rchSorani.Text = ""
        '
        'banner
        '
        Me.banner.BackColor = System.Drawing.Color.SteelBlue
        Me.banner.Location = New System.Drawing.Point(0, 0)
        Me.banner.Name = "banner"
        Me.banner.Size = New System.Drawing.Size(640, 40)
        Me.banner.TabIndex = 0
        Me.banner.TabStop = False
        '
        'Button1
        '
        Me.Button1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button1.ForeColor = System.Drawing.Color.Blue
        Me.Button1.Location = New System.Drawing.Point(384, 440)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(248, 28)
        Me.Button1.TabIndex = 5
        Me.Button1.Text = "http://www.bridavo.example/Elviro"
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.SteelBlue
        Me.Label2.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Label2.ForeColor = System.Drawing.Color.White
        Me.Label2.Location = New System.Drawing.Point(560, 12)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(40, 16)
        Me.Label2.TabIndex = 0
        Me.Label2.Text = "Help"
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.rdoSoraniLatini)
        Me.GroupBox2.Controls.Add(Me.rdoLatiniSorani)
        Me.GroupBox2.Location = New System.Drawing.Point(8, 48)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(304, 44)
        Me.GroupBox2.TabIndex = 1
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Direction"
        '
        'rdoSoraniLatini
        '
        Me.rdoSoraniLatini.Checked = True
        Me.rdoSoraniLatini.Location = New System.Drawing.Point(8, 16)
        Me.rdoSoraniLatini.Name = "rdoSoraniLatini"
        Me.rdoSoraniLatini.Size = New System.Drawing.Size(136, 20)
        Me.rdoSoraniLatini.TabIndex = 0
        Me.rdoSoraniLatini.TabStop = True
        Me.rdoSoraniLatini.Text = "Sorani > Latin"
        '
        'rdoLatiniSorani
        '
        Me.rdoLatiniSorani.Location = New System.Drawing.Point(152, 16)
        Me.rdoLatiniSorani.Name = "rdoLatiniSorani"
        Me.rdoLatiniSorani.Size = New System.Drawing.Size(136, 20)
        Me.rdoLatiniSorani.TabIndex = 1
        Me.rdoLatiniSorani.Text = "Latin > Sorani"
        '
        'pnlPit
        '
        Me.pnlPit.BackColor = System.Drawing.Color.LightSteelBlue
        Me.pnlPit.Location = New System.Drawing.Point(320, 52)
        Me.pnlPit.Name = "pnlPit"
        Me.pnlPit.Size = New System.Drawing.Size(312, 40)
        Me.pnlPit.TabIndex = 0
        '
        'SaveFileDialog1
        '
        Me.SaveFileDialog1.DefaultExt = "txt"
        Me.SaveFileDialog1.Filter = "Text files (*.txt)|*.txt|All files (*.*)|*.*"
        '
        'lblSL
        '
        Me.lblSL.Location = New System.Drawing.Point(328, 64)
        Me.lblSL.Name = "lblSL"
        Me.lblSL.Size = New System.Drawing.Size(296, 20)
        Me.lblSL.TabIndex = 0
        Me.lblSL.Text = "Sorani script to Latin alphabet"
        '
        'lblLatSo
        '
        Me.lblLatSo.BackColor = System.Drawing.Color.LightSteelBlue
        Me.lblLatSo.Location = New System.Drawing.Point(328, 64)
        Me.lblLatSo.Name = "lblLatSo"
        Me.lblLatSo.Size = New System.Drawing.Size(296, 20)
        Me.lblLatSo.TabIndex = 0
        Me.lblLatSo.Text = "Latin alphabet to Sorani script"
        '
        'btnSave
        '
        Me.btnSave.Location = New System.Drawing.Point(8, 440)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(96, 28)
        Me.btnSave.TabIndex = 4
        Me.btnSave.Text = "Save"
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.SteelBlue
        Me.Label1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Label1.ForeColor = System.Drawing.Color.White
        Me.Label1.Location = New System.Drawing.Point(612, 12)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(16, 16)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "X"
        '
        'btnSorani2Latini
        '
        Me.btnSorani2Latini.Location = New System.Drawing.Point(8, 440)
        Me.btnSorani2Latini.Name = "btnSorani2Latini"
        Me.btnSorani2Latini.Size = New System.Drawing.Size(96, 28)
        Me.btnSorani2Latini.TabIndex = 3
        Me.btnSorani2Latini.Text = "Convert"
        '
        'Form1
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(640, 480)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.banner)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.lblSL)
        Me.Controls.Add(Me.lblLatSo)
        Me.Controls.Add(Me.pnlPit)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.btnSorani2Latini)
        Me.Controls.Add(Me.btnSave)
        Me.Controls.Add(Me.Button1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "Form1"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Sorani Latin Sorani"
        Me.Panel1.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

#End Region

End Class
