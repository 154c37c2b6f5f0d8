<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmMain
    Inherits System.Windows.Forms.Form

    'Das Formular überschreibt den Löschvorgang, um die Komponentenliste zu bereinigen.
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

    'Wird vom Windows Form-Designer benötigt.
    Private components As System.ComponentModel.IContainer

    'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.  
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmMain))
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.lblURL = New System.Windows.Forms.LinkLabel()
        Me.Image2 = New System.Windows.Forms.PictureBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.lblStatus_6 = New System.Windows.Forms.Label()
        Me.Label3_6 = New System.Windows.Forms.Label()
        Me.lblStatus_5 = New System.Windows.Forms.Label()
        Me.Label3_5 = New System.Windows.Forms.Label()
        Me.lblStatus_4 = New System.Windows.Forms.Label()
        Me.Label3_4 = New System.Windows.Forms.Label()
        Me.lblStatus_3 = New System.Windows.Forms.Label()
        Me.Label3_3 = New System.Windows.Forms.Label()
        Me.lblStatus_2 = New System.Windows.Forms.Label()
        Me.Label3_2 = New System.Windows.Forms.Label()
        Me.lblStatus_1 = New System.Windows.Forms.Label()
        Me.Label3_1 = New System.Windows.Forms.Label()
        Me.lblStatus_0 = New System.Windows.Forms.Label()
        Me.Label3_0 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Image1 = New System.Windows.Forms.PictureBox()
        Me.ImageLine2 = New System.Windows.Forms.PictureBox()
        Me.lblDoc = New System.Windows.Forms.LinkLabel()
        Me.cmdRegister = New System.Windows.Forms.Button()
        Me.Label7_1 = New System.Windows.Forms.Label()
        Me.Label8_2 = New System.Windows.Forms.Label()
        Me.cmdReadKeyFile = New System.Windows.Forms.Button()
        Me.cmdExpired = New System.Windows.Forms.Button()
        Me.Label8_1 = New System.Windows.Forms.Label()
        Me.Label8_0 = New System.Windows.Forms.Label()
        Me.Label7_0 = New System.Windows.Forms.Label()
        Me.ImageLine1 = New System.Windows.Forms.PictureBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.LinkLabel1 = New System.Windows.Forms.LinkLabel()
        Me.Panel1.SuspendLayout()
        CType(Me.Image2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Image1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ImageLine2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ImageLine1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.FromArgb(CType(CType(232, Byte), Integer), CType(CType(234, Byte), Integer), CType(CType(244, Byte), Integer))
        Me.Panel1.Controls.Add(Me.lblURL)
        Me.Panel1.Controls.Add(Me.Image2)
        Me.Panel1.Controls.Add(Me.Label6)
        Me.Panel1.Controls.Add(Me.lblStatus_6)
        Me.Panel1.Controls.Add(Me.Label3_6)
        Me.Panel1.Controls.Add(Me.lblStatus_5)
        Me.Panel1.Controls.Add(Me.Label3_5)
        Me.Panel1.Controls.Add(Me.lblStatus_4)
        Me.Panel1.Controls.Add(Me.Label3_4)
        Me.Panel1.Controls.Add(Me.lblStatus_3)
        Me.Panel1.Controls.Add(Me.Label3_3)
        Me.Panel1.Controls.Add(Me.lblStatus_2)
        Me.Panel1.Controls.Add(Me.Label3_2)
        Me.Panel1.Controls.Add(Me.lblStatus_1)
        Me.Panel1.Controls.Add(Me.Label3_1)
        Me.Panel1.Controls.Add(Me.lblStatus_0)
        Me.Panel1.Controls.Add(Me.Label3_0)
        Me.Panel1.Controls.Add(Me.Label2)
        Me.Panel1.Controls.Add(Me.Label5)
        Me.Panel1.Controls.Add(Me.Label1)
        Me.Panel1.Controls.Add(Me.Image1)
        Me.Panel1.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(244, 414)
        Me.Panel1.TabIndex = 26
        '
        'lblURL
        '
        Me.lblURL.LinkColor = System.Drawing.Color.FromArgb(CType(CType(27, Byte), Integer), CType(CType(104, Byte), Integer), CType(CType(209, Byte), Integer))
        Me.lblURL.Location = New System.Drawing.Point(113, 391)
        Me.lblURL.Name = "lblURL"
        Me.lblURL.Size = New System.Drawing.Size(106, 16)
        Me.lblURL.TabIndex = 20
        Me.lblURL.TabStop = True
        Me.lblURL.Text = "www.vendor.example"
        '
        'Image2
        '
        Me.Image2.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Image2.Image = CType(resources.GetObject("Image2.Image"), System.Drawing.Image)
        Me.Image2.Location = New System.Drawing.Point(7, 364)
        Me.Image2.Name = "Image2"
        Me.Image2.Size = New System.Drawing.Size(100, 43)
        Me.Image2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.Image2.TabIndex = 19
        Me.Image2.TabStop = False
        '
        'Label6
        '
        Me.Label6.Location = New System.Drawing.Point(15, 325)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(189, 32)
        Me.Label6.TabIndex = 18
        Me.Label6.Text = "Copyright ©2015 Muster Software"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.Label6.UseMnemonic = False
        '
        'lblStatus_6
        '
        Me.lblStatus_6.Location = New System.Drawing.Point(105, 252)
        Me.lblStatus_6.Name = "lblStatus_6"
        Me.lblStatus_6.Size = New System.Drawing.Size(127, 64)
        Me.lblStatus_6.TabIndex = 17
        Me.lblStatus_6.Text = "Label3"
        '
        'Label3_6
        '
        Me.Label3_6.Location = New System.Drawing.Point(7, 252)
        Me.Label3_6.Name = "Label3_6"
        Me.Label3_6.Size = New System.Drawing.Size(85, 15)
        Me.Label3_6.TabIndex = 16
        Me.Label3_6.Text = "Abgelaufen?"
        '
        'lblStatus_5
        '
        Me.lblStatus_5.Location = New System.Drawing.Point(105, 217)
        Me.lblStatus_5.Name = "lblStatus_5"
        Me.lblStatus_5.Size = New System.Drawing.Size(127, 29)
        Me.lblStatus_5.TabIndex = 15
        Me.lblStatus_5.Text = "Label3"
        '
        'Label3_5
        '
        Me.Label3_5.Location = New System.Drawing.Point(7, 217)
        Me.Label3_5.Name = "Label3_5"
        Me.Label3_5.Size = New System.Drawing.Size(85, 15)
        Me.Label3_5.TabIndex = 14
        Me.Label3_5.Text = "Registriert?"
        '
        'lblStatus_4
        '
        Me.lblStatus_4.Location = New System.Drawing.Point(105, 196)
        Me.lblStatus_4.Name = "lblStatus_4"
        Me.lblStatus_4.Size = New System.Drawing.Size(127, 15)
        Me.lblStatus_4.TabIndex = 13
        Me.lblStatus_4.Text = "Label3"
        '
        'Label3_4
        '
        Me.Label3_4.Location = New System.Drawing.Point(7, 196)
        Me.Label3_4.Name = "Label3_4"
        Me.Label3_4.Size = New System.Drawing.Size(92, 15)
        Me.Label3_4.TabIndex = 12
        Me.Label3_4.Text = "Letzter Aufruf:"
        '
        'lblStatus_3
        '
        Me.lblStatus_3.Location = New System.Drawing.Point(105, 175)
        Me.lblStatus_3.Name = "lblStatus_3"
        Me.lblStatus_3.Size = New System.Drawing.Size(127, 15)
        Me.lblStatus_3.TabIndex = 11
        Me.lblStatus_3.Text = "Label3"
        '
        'Label3_3
        '
        Me.Label3_3.Location = New System.Drawing.Point(7, 175)
        Me.Label3_3.Name = "Label3_3"
        Me.Label3_3.Size = New System.Drawing.Size(85, 15)
        Me.Label3_3.TabIndex = 10
        Me.Label3_3.Text = "Anz. Tage:"
        '
        'lblStatus_2
        '
        Me.lblStatus_2.Location = New System.Drawing.Point(105, 154)
        Me.lblStatus_2.Name = "lblStatus_2"
        Me.lblStatus_2.Size = New System.Drawing.Size(127, 15)
        Me.lblStatus_2.TabIndex = 9
        Me.lblStatus_2.Text = "Label3"
        '
        'Label3_2
        '
        Me.Label3_2.Location = New System.Drawing.Point(7, 154)
        Me.Label3_2.Name = "Label3_2"
        Me.Label3_2.Size = New System.Drawing.Size(85, 15)
        Me.Label3_2.TabIndex = 8
        Me.Label3_2.Text = "Anz. Aufrufe:"
        '
        'lblStatus_1
        '
        Me.lblStatus_1.Location = New System.Drawing.Point(105, 133)
        Me.lblStatus_1.Name = "lblStatus_1"
        Me.lblStatus_1.Size = New System.Drawing.Size(127, 15)
        Me.lblStatus_1.TabIndex = 7
        Me.lblStatus_1.Text = "Label3"
        '
        'Label3_1
        '
        Me.Label3_1.Location = New System.Drawing.Point(7, 133)
        Me.Label3_1.Name = "Label3_1"
        Me.Label3_1.Size = New System.Drawing.Size(85, 15)
        Me.Label3_1.TabIndex = 6
        Me.Label3_1.Text = "Erstaufruf:"
        '
        'lblStatus_0
        '
        Me.lblStatus_0.Location = New System.Drawing.Point(105, 112)
        Me.lblStatus_0.Name = "lblStatus_0"
        Me.lblStatus_0.Size = New System.Drawing.Size(127, 15)
        Me.lblStatus_0.TabIndex = 5
        Me.lblStatus_0.Text = "Label3"
        '
        'Label3_0
        '
        Me.Label3_0.Location = New System.Drawing.Point(7, 112)
        Me.Label3_0.Name = "Label3_0"
        Me.Label3_0.Size = New System.Drawing.Size(85, 15)
        Me.Label3_0.TabIndex = 4
        Me.Label3_0.Text = "AppID:"
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(7, 91)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(192, 16)
        Me.Label2.TabIndex = 3
        Me.Label2.Text = "Aktueller Status Demoprojekt:"
        '
        'Label5
        '
        Me.Label5.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label5.Location = New System.Drawing.Point(49, 35)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(144, 29)
        Me.Label5.TabIndex = 2
        Me.Label5.Text = "SOFTWARE PROTECTION SYSTEM"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Verdana", 9.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(27, Byte), Integer), CType(CType(104, Byte), Integer), CType(CType(209, Byte), Integer))
        Me.Label1.Location = New System.Drawing.Point(56, 14)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(148, 16)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "sev.Lock Version 2.0"
        '
        'Image1
        '
        Me.Image1.Image = CType(resources.GetObject("Image1.Image"), System.Drawing.Image)
        Me.Image1.Location = New System.Drawing.Point(14, 14)
        Me.Image1.Name = "Image1"
        Me.Image1.Size = New System.Drawing.Size(32, 32)
        Me.Image1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.Image1.TabIndex = 0
        Me.Image1.TabStop = False
        '
        'ImageLine2
        '
        Me.ImageLine2.Image = CType(resources.GetObject("ImageLine2.Image"), System.Drawing.Image)
        Me.ImageLine2.Location = New System.Drawing.Point(261, 362)
        Me.ImageLine2.Name = "ImageLine2"
        Me.ImageLine2.Size = New System.Drawing.Size(430, 2)
        Me.ImageLine2.TabIndex = 35
        Me.ImageLine2.TabStop = False
        '
        'lblDoc
        '
        Me.lblDoc.LinkColor = System.Drawing.Color.FromArgb(CType(CType(27, Byte), Integer), CType(CType(104, Byte), Integer), CType(CType(209, Byte), Integer))
        Me.lblDoc.Location = New System.Drawing.Point(585, 341)
        Me.lblDoc.Name = "lblDoc"
        Me.lblDoc.Size = New System.Drawing.Size(103, 16)
        Me.lblDoc.TabIndex = 34
        Me.lblDoc.TabStop = True
        Me.lblDoc.Text = "Weitere Infos..."
        Me.lblDoc.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'cmdRegister
        '
        Me.cmdRegister.BackColor = System.Drawing.SystemColors.Control
        Me.cmdRegister.Location = New System.Drawing.Point(261, 376)
        Me.cmdRegister.Name = "cmdRegister"
        Me.cmdRegister.Size = New System.Drawing.Size(127, 24)
        Me.cmdRegister.TabIndex = 36
        Me.cmdRegister.Text = "Demo: Freischalten"
        Me.cmdRegister.UseVisualStyleBackColor = False
        '
        'Label7_1
        '
        Me.Label7_1.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7_1.Location = New System.Drawing.Point(261, 222)
        Me.Label7_1.Name = "Label7_1"
        Me.Label7_1.Size = New System.Drawing.Size(400, 15)
        Me.Label7_1.TabIndex = 32
        Me.Label7_1.Text = "Erzeugen von sicheren Registrierschlüsseln"
        '
        'Label8_2
        '
        Me.Label8_2.Location = New System.Drawing.Point(261, 243)
        Me.Label8_2.Name = "Label8_2"
        Me.Label8_2.Size = New System.Drawing.Size(427, 80)
        Me.Label8_2.TabIndex = 33
        Me.Label8_2.Text = resources.GetString("Label8_2.Text")
        '
        'cmdReadKeyFile
        '
        Me.cmdReadKeyFile.BackColor = System.Drawing.SystemColors.Control
        Me.cmdReadKeyFile.Location = New System.Drawing.Point(394, 376)
        Me.cmdReadKeyFile.Name = "cmdReadKeyFile"
        Me.cmdReadKeyFile.Size = New System.Drawing.Size(127, 24)
        Me.cmdReadKeyFile.TabIndex = 37
        Me.cmdReadKeyFile.Text = "KeyFile einlesen"
        Me.cmdReadKeyFile.UseVisualStyleBackColor = False
        '
        'cmdExpired
        '
        Me.cmdExpired.BackColor = System.Drawing.SystemColors.Control
        Me.cmdExpired.Location = New System.Drawing.Point(548, 376)
        Me.cmdExpired.Name = "cmdExpired"
        Me.cmdExpired.Size = New System.Drawing.Size(147, 24)
        Me.cmdExpired.TabIndex = 38
        Me.cmdExpired.Text = "Testversion sperren"
        Me.cmdExpired.UseVisualStyleBackColor = False
        '
        'Label8_1
        '
        Me.Label8_1.Location = New System.Drawing.Point(261, 152)
        Me.Label8_1.Name = "Label8_1"
        Me.Label8_1.Size = New System.Drawing.Size(427, 55)
        Me.Label8_1.TabIndex = 31
        Me.Label8_1.Text = resources.GetString("Label8_1.Text")
        '
        'Label8_0
        '
        Me.Label8_0.Location = New System.Drawing.Point(261, 75)
        Me.Label8_0.Name = "Label8_0"
        Me.Label8_0.Size = New System.Drawing.Size(427, 71)
        Me.Label8_0.TabIndex = 30
        Me.Label8_0.Text = resources.GetString("Label8_0.Text")
        '
        'Label7_0
        '
        Me.Label7_0.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7_0.Location = New System.Drawing.Point(261, 54)
        Me.Label7_0.Name = "Label7_0"
        Me.Label7_0.Size = New System.Drawing.Size(392, 16)
        Me.Label7_0.TabIndex = 29
        Me.Label7_0.Text = "Schützen Sie Ihre Software vor Software-Piraterie!"
        '
        'ImageLine1
        '
        Me.ImageLine1.Image = CType(resources.GetObject("ImageLine1.Image"), System.Drawing.Image)
        Me.ImageLine1.Location = New System.Drawing.Point(261, 33)
        Me.ImageLine1.Name = "ImageLine1"
        Me.ImageLine1.Size = New System.Drawing.Size(427, 2)
        Me.ImageLine1.TabIndex = 28
        Me.ImageLine1.TabStop = False
        '
        'Label4
        '
        Me.Label4.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(261, 12)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(322, 22)
        Me.Label4.TabIndex = 27
        Me.Label4.Text = "Willkommen zur sev.Lock - Library"
        '
        'LinkLabel1
        '
        Me.LinkLabel1.LinkColor = System.Drawing.Color.FromArgb(CType(CType(27, Byte), Integer), CType(CType(104, Byte), Integer), CType(CType(209, Byte), Integer))
        Me.LinkLabel1.Location = New System.Drawing.Point(488, 341)
        Me.LinkLabel1.Name = "LinkLabel1"
        Me.LinkLabel1.Size = New System.Drawing.Size(81, 16)
        Me.LinkLabel1.TabIndex = 39
        Me.LinkLabel1.TabStop = True
        Me.LinkLabel1.Text = "Online-Hilfe"
        '
        'frmMain
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(707, 412)
        Me.Controls.Add(Me.LinkLabel1)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.ImageLine2)
        Me.Controls.Add(Me.lblDoc)
        Me.Controls.Add(Me.cmdRegister)
        Me.Controls.Add(Me.Label7_1)
        Me.Controls.Add(Me.Label8_2)
        Me.Controls.Add(Me.cmdReadKeyFile)
        Me.Controls.Add(Me.cmdExpired)
        Me.Controls.Add(Me.Label8_1)
        Me.Controls.Add(Me.Label8_0)
        Me.Controls.Add(Me.Label7_0)
        Me.Controls.Add(Me.ImageLine1)
        Me.Controls.Add(Me.Label4)
        Me.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.Name = "frmMain"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "sev.Lock 2.0 für .NET  [ Demo-Projekt ]"
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        CType(Me.Image2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Image1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ImageLine2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ImageLine1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents lblURL As System.Windows.Forms.LinkLabel
    Friend WithEvents Image2 As System.Windows.Forms.PictureBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents lblStatus_6 As System.Windows.Forms.Label
    Friend WithEvents Label3_6 As System.Windows.Forms.Label
    Friend WithEvents lblStatus_5 As System.Windows.Forms.Label
    Friend WithEvents Label3_5 As System.Windows.Forms.Label
    Friend WithEvents lblStatus_4 As System.Windows.Forms.Label
    Friend WithEvents Label3_4 As System.Windows.Forms.Label
    Friend WithEvents lblStatus_3 As System.Windows.Forms.Label
    Friend WithEvents Label3_3 As System.Windows.Forms.Label
    Friend WithEvents lblStatus_2 As System.Windows.Forms.Label
    Friend WithEvents Label3_2 As System.Windows.Forms.Label
    Friend WithEvents lblStatus_1 As System.Windows.Forms.Label
    Friend WithEvents Label3_1 As System.Windows.Forms.Label
    Friend WithEvents lblStatus_0 As System.Windows.Forms.Label
    Friend WithEvents Label3_0 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Image1 As System.Windows.Forms.PictureBox
    Friend WithEvents ImageLine2 As System.Windows.Forms.PictureBox
    Friend WithEvents lblDoc As System.Windows.Forms.LinkLabel
    Friend WithEvents cmdRegister As System.Windows.Forms.Button
    Friend WithEvents Label7_1 As System.Windows.Forms.Label
    Friend WithEvents Label8_2 As System.Windows.Forms.Label
    Friend WithEvents cmdReadKeyFile As System.Windows.Forms.Button
    Friend WithEvents cmdExpired As System.Windows.Forms.Button
    Friend WithEvents Label8_1 As System.Windows.Forms.Label
    Friend WithEvents Label8_0 As System.Windows.Forms.Label
    Friend WithEvents Label7_0 As System.Windows.Forms.Label
    Friend WithEvents ImageLine1 As System.Windows.Forms.PictureBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents LinkLabel1 As System.Windows.Forms.LinkLabel

End Class
