<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmAlarm
    Inherits System.Windows.Forms.Form

    'Formularz przesłania metodę dispose, aby wyczyścić listę składników.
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

    'Wymagane przez Projektanta formularzy systemu Windows
    Private components As System.ComponentModel.IContainer

    'UWAGA: następująca procedura jest wymagana przez Projektanta formularzy systemu Windows
    'Możesz to modyfikować, używając Projektanta formularzy systemu Windows.  
    'Nie należy modyfikować za pomocą edytora kodu.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmAlarm))
        Me.lsvAlarm = New System.Windows.Forms.ListView()
        Me.ColumnHeader1 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader2 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.imlIcon = New System.Windows.Forms.ImageList(Me.components)
        Me.pnlTitle = New System.Windows.Forms.Panel()
        Me.picNext = New System.Windows.Forms.PictureBox()
        Me.picBack = New System.Windows.Forms.PictureBox()
        Me.pnlTime = New System.Windows.Forms.Panel()
        Me.lblDay = New System.Windows.Forms.Label()
        Me.lblDate = New System.Windows.Forms.Label()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.lblNoData = New System.Windows.Forms.Label()
        Me.pnlTitle.SuspendLayout()
        CType(Me.picNext, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picBack, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlTime.SuspendLayout()
        Me.SuspendLayout()
        '
        'lsvAlarm
        '
        Me.lsvAlarm.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lsvAlarm.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader1, Me.ColumnHeader2})
        Me.lsvAlarm.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lsvAlarm.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.None
        Me.lsvAlarm.Location = New System.Drawing.Point(0, 58)
        Me.lsvAlarm.Name = "lsvAlarm"
        Me.lsvAlarm.Size = New System.Drawing.Size(193, 196)
        Me.lsvAlarm.SmallImageList = Me.imlIcon
        Me.lsvAlarm.TabIndex = 34
        Me.lsvAlarm.UseCompatibleStateImageBehavior = False
        Me.lsvAlarm.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader1
        '
        Me.ColumnHeader1.Width = 80
        '
        'ColumnHeader2
        '
        Me.ColumnHeader2.Width = 120
        '
        'imlIcon
        '
        Me.imlIcon.ImageStream = CType(resources.GetObject("imlIcon.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.imlIcon.TransparentColor = System.Drawing.Color.Transparent
        Me.imlIcon.Images.SetKeyName(0, "acc1.png")
        Me.imlIcon.Images.SetKeyName(1, "acc2.png")
        Me.imlIcon.Images.SetKeyName(2, "thermo1.png")
        Me.imlIcon.Images.SetKeyName(3, "thermo2.png")
        Me.imlIcon.Images.SetKeyName(4, "higro1.png")
        Me.imlIcon.Images.SetKeyName(5, "higro2.png")
        '
        'pnlTitle
        '
        Me.pnlTitle.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.pnlTitle.Controls.Add(Me.picNext)
        Me.pnlTitle.Controls.Add(Me.picBack)
        Me.pnlTitle.Controls.Add(Me.pnlTime)
        Me.pnlTitle.Controls.Add(Me.Button1)
        Me.pnlTitle.Location = New System.Drawing.Point(0, 0)
        Me.pnlTitle.Name = "pnlTitle"
        Me.pnlTitle.Size = New System.Drawing.Size(286, 58)
        Me.pnlTitle.TabIndex = 33
        '
        'picNext
        '
        Me.picNext.Image = CType(resources.GetObject("picNext.Image"), System.Drawing.Image)
        Me.picNext.Location = New System.Drawing.Point(139, 13)
        Me.picNext.Name = "picNext"
        Me.picNext.Size = New System.Drawing.Size(32, 32)
        Me.picNext.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.picNext.TabIndex = 36
        Me.picNext.TabStop = False
        '
        'picBack
        '
        Me.picBack.Image = CType(resources.GetObject("picBack.Image"), System.Drawing.Image)
        Me.picBack.Location = New System.Drawing.Point(13, 13)
        Me.picBack.Name = "picBack"
        Me.picBack.Size = New System.Drawing.Size(32, 32)
        Me.picBack.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.picBack.TabIndex = 35
        Me.picBack.TabStop = False
        '
        'pnlTime
        '
        Me.pnlTime.BackColor = System.Drawing.Color.Gray
        Me.pnlTime.Controls.Add(Me.lblDay)
        Me.pnlTime.Controls.Add(Me.lblDate)
        Me.pnlTime.Location = New System.Drawing.Point(53, 13)
        Me.pnlTime.Name = "pnlTime"
        Me.pnlTime.Size = New System.Drawing.Size(78, 32)
        Me.pnlTime.TabIndex = 31
        '
        'lblDay
        '
        Me.lblDay.BackColor = System.Drawing.Color.PaleTurquoise
        Me.lblDay.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblDay.ForeColor = System.Drawing.Color.Black
        Me.lblDay.Location = New System.Drawing.Point(1, 1)
        Me.lblDay.Name = "lblDay"
        Me.lblDay.Size = New System.Drawing.Size(76, 15)
        Me.lblDay.TabIndex = 19
        Me.lblDay.Text = "lblDay"
        Me.lblDay.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblDate
        '
        Me.lblDate.BackColor = System.Drawing.Color.PaleTurquoise
        Me.lblDate.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblDate.ForeColor = System.Drawing.Color.Black
        Me.lblDate.Location = New System.Drawing.Point(1, 16)
        Me.lblDate.Name = "lblDate"
        Me.lblDate.Size = New System.Drawing.Size(76, 15)
        Me.lblDate.TabIndex = 18
        Me.lblDate.Text = "lblDate"
        Me.lblDate.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(543, 14)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(53, 25)
        Me.Button1.TabIndex = 28
        Me.Button1.Text = "Button1"
        Me.Button1.UseVisualStyleBackColor = True
        Me.Button1.Visible = False
        '
        'lblNoData
        '
        Me.lblNoData.BackColor = System.Drawing.SystemColors.Info
        Me.lblNoData.Location = New System.Drawing.Point(12, 114)
        Me.lblNoData.Name = "lblNoData"
        Me.lblNoData.Size = New System.Drawing.Size(170, 58)
        Me.lblNoData.TabIndex = 35
        Me.lblNoData.Text = "Brak rekordów zawierających" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "informację o alarmach !"
        Me.lblNoData.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'frmAlarm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(218, 266)
        Me.Controls.Add(Me.lblNoData)
        Me.Controls.Add(Me.lsvAlarm)
        Me.Controls.Add(Me.pnlTitle)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmAlarm"
        Me.Text = "frmAlarm"
        Me.pnlTitle.ResumeLayout(False)
        CType(Me.picNext, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picBack, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlTime.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents lsvAlarm As System.Windows.Forms.ListView
    Friend WithEvents pnlTitle As System.Windows.Forms.Panel
    Friend WithEvents picNext As System.Windows.Forms.PictureBox
    Friend WithEvents picBack As System.Windows.Forms.PictureBox
    Friend WithEvents pnlTime As System.Windows.Forms.Panel
    Friend WithEvents lblDay As System.Windows.Forms.Label
    Friend WithEvents lblDate As System.Windows.Forms.Label
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents ColumnHeader1 As System.Windows.Forms.ColumnHeader
    Friend WithEvents imlIcon As System.Windows.Forms.ImageList
    Friend WithEvents lblNoData As System.Windows.Forms.Label
    Friend WithEvents ColumnHeader2 As System.Windows.Forms.ColumnHeader
End Class
