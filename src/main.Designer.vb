<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class main
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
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

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(main))
        Me.listrespoints = New System.Windows.Forms.ListView()
        Me.clmsequence = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.clmdate = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.clmdescription = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.clmtype = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.progress = New System.Windows.Forms.ProgressBar()
        Me.btnabout = New System.Windows.Forms.Button()
        Me.btnclose = New System.Windows.Forms.Button()
        Me.btnrespoints = New System.Windows.Forms.Button()
        Me.btnrmvres = New System.Windows.Forms.Button()
        Me.btnmkpoints = New System.Windows.Forms.Button()
        Me.btnchange = New System.Windows.Forms.Button()
        Me.lblnote = New System.Windows.Forms.Label()
        Me.grpspace = New System.Windows.Forms.GroupBox()
        Me.lbldrive = New System.Windows.Forms.Label()
        Me.cbodrives = New System.Windows.Forms.ComboBox()
        Me.lblspace = New System.Windows.Forms.Label()
        Me.cbosize = New System.Windows.Forms.ComboBox()
        Me.txtpercent = New System.Windows.Forms.TextBox()
        Me.grpinterval = New System.Windows.Forms.GroupBox()
        Me.lblsec = New System.Windows.Forms.Label()
        Me.lblmin = New System.Windows.Forms.Label()
        Me.lblhour = New System.Windows.Forms.Label()
        Me.lblday = New System.Windows.Forms.Label()
        Me.txtsecond = New System.Windows.Forms.TextBox()
        Me.txthour = New System.Windows.Forms.TextBox()
        Me.txtday = New System.Windows.Forms.TextBox()
        Me.txtminute = New System.Windows.Forms.TextBox()
        Me.piclogo = New System.Windows.Forms.PictureBox()
        Me.picicon = New System.Windows.Forms.PictureBox()
        Me.picdonate = New System.Windows.Forms.PictureBox()
        Me.pnlborder = New System.Windows.Forms.Panel()
        Me.lblauthor = New System.Windows.Forms.Label()
        Me.btndefault = New System.Windows.Forms.Button()
        Me.timrres = New System.Windows.Forms.Timer(Me.components)
        Me.srmtips = New System.Windows.Forms.ToolTip(Me.components)
        Me.grptimetolive = New System.Windows.Forms.GroupBox()
        Me.lblday2 = New System.Windows.Forms.Label()
        Me.txtday2 = New System.Windows.Forms.TextBox()
        Me.txtsize = New System.Windows.Forms.TextBox()
        Me.txtdrive = New System.Windows.Forms.TextBox()
        Me.lblrespoints = New System.Windows.Forms.Label()
        Me.lbltotal = New System.Windows.Forms.Label()
        Me.grpspace.SuspendLayout()
        Me.grpinterval.SuspendLayout()
        CType(Me.piclogo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picicon, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picdonate, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlborder.SuspendLayout()
        Me.grptimetolive.SuspendLayout()
        Me.SuspendLayout()
        '
        'listrespoints
        '
        Me.listrespoints.AllowColumnReorder = True
        Me.listrespoints.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.clmsequence, Me.clmdate, Me.clmdescription, Me.clmtype})
        Me.listrespoints.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.listrespoints.FullRowSelect = True
        Me.listrespoints.GridLines = True
        Me.listrespoints.HideSelection = False
        Me.listrespoints.Location = New System.Drawing.Point(5, 3)
        Me.listrespoints.Name = "listrespoints"
        Me.listrespoints.Size = New System.Drawing.Size(471, 353)
        Me.listrespoints.TabIndex = 5
        Me.listrespoints.UseCompatibleStateImageBehavior = False
        Me.listrespoints.View = System.Windows.Forms.View.Details
        '
        'clmsequence
        '
        Me.clmsequence.Text = "Sequence"
        Me.clmsequence.Width = 0
        '
        'clmdate
        '
        Me.clmdate.Text = "Date and Time"
        Me.clmdate.Width = 146
        '
        'clmdescription
        '
        Me.clmdescription.Text = "Description"
        Me.clmdescription.Width = 188
        '
        'clmtype
        '
        Me.clmtype.Text = "Type of Restore Point"
        Me.clmtype.Width = 116
        '
        'progress
        '
        Me.progress.Location = New System.Drawing.Point(5, 338)
        Me.progress.Name = "progress"
        Me.progress.Size = New System.Drawing.Size(469, 18)
        Me.progress.TabIndex = 35
        Me.progress.Visible = False
        '
        'btnabout
        '
        Me.btnabout.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnabout.Location = New System.Drawing.Point(405, 380)
        Me.btnabout.Name = "btnabout"
        Me.btnabout.Size = New System.Drawing.Size(92, 48)
        Me.btnabout.TabIndex = 40
        Me.btnabout.Text = "About"
        Me.btnabout.UseVisualStyleBackColor = True
        '
        'btnclose
        '
        Me.btnclose.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnclose.Location = New System.Drawing.Point(503, 380)
        Me.btnclose.Name = "btnclose"
        Me.btnclose.Size = New System.Drawing.Size(92, 48)
        Me.btnclose.TabIndex = 39
        Me.btnclose.Text = "Close"
        Me.btnclose.UseVisualStyleBackColor = True
        '
        'btnrespoints
        '
        Me.btnrespoints.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnrespoints.Location = New System.Drawing.Point(209, 380)
        Me.btnrespoints.Name = "btnrespoints"
        Me.btnrespoints.Size = New System.Drawing.Size(92, 48)
        Me.btnrespoints.TabIndex = 38
        Me.btnrespoints.Text = "Restore System"
        Me.btnrespoints.UseVisualStyleBackColor = True
        '
        'btnrmvres
        '
        Me.btnrmvres.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnrmvres.Location = New System.Drawing.Point(111, 380)
        Me.btnrmvres.Name = "btnrmvres"
        Me.btnrmvres.Size = New System.Drawing.Size(92, 48)
        Me.btnrmvres.TabIndex = 37
        Me.btnrmvres.Text = "Delete Selected"
        Me.btnrmvres.UseVisualStyleBackColor = True
        '
        'btnmkpoints
        '
        Me.btnmkpoints.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnmkpoints.Location = New System.Drawing.Point(13, 380)
        Me.btnmkpoints.Name = "btnmkpoints"
        Me.btnmkpoints.Size = New System.Drawing.Size(92, 48)
        Me.btnmkpoints.TabIndex = 36
        Me.btnmkpoints.Text = "Create Point"
        Me.btnmkpoints.UseVisualStyleBackColor = True
        '
        'btnchange
        '
        Me.btnchange.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnchange.Location = New System.Drawing.Point(503, 325)
        Me.btnchange.Name = "btnchange"
        Me.btnchange.Size = New System.Drawing.Size(92, 49)
        Me.btnchange.TabIndex = 41
        Me.btnchange.Text = "Change"
        Me.btnchange.UseVisualStyleBackColor = True
        '
        'lblnote
        '
        Me.lblnote.BackColor = System.Drawing.Color.Transparent
        Me.lblnote.Font = New System.Drawing.Font("Segoe UI Semibold", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblnote.Location = New System.Drawing.Point(48, 491)
        Me.lblnote.Name = "lblnote"
        Me.lblnote.Size = New System.Drawing.Size(441, 15)
        Me.lblnote.TabIndex = 42
        Me.lblnote.Text = "*Donations go to further my projects and are not affiliated with Sample Portal"
        '
        'grpspace
        '
        Me.grpspace.Controls.Add(Me.lbldrive)
        Me.grpspace.Controls.Add(Me.cbodrives)
        Me.grpspace.Controls.Add(Me.lblspace)
        Me.grpspace.Controls.Add(Me.cbosize)
        Me.grpspace.Controls.Add(Me.txtpercent)
        Me.grpspace.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpspace.Location = New System.Drawing.Point(502, 11)
        Me.grpspace.Name = "grpspace"
        Me.grpspace.Size = New System.Drawing.Size(218, 108)
        Me.grpspace.TabIndex = 43
        Me.grpspace.TabStop = False
        Me.grpspace.Text = "Disk Space to use"
        '
        'lbldrive
        '
        Me.lbldrive.AutoSize = True
        Me.lbldrive.BackColor = System.Drawing.Color.Transparent
        Me.lbldrive.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbldrive.Location = New System.Drawing.Point(6, 32)
        Me.lbldrive.Name = "lbldrive"
        Me.lbldrive.Size = New System.Drawing.Size(135, 15)
        Me.lbldrive.TabIndex = 27
        Me.lbldrive.Text = "Select Drive Fixed Drive"
        '
        'cbodrives
        '
        Me.cbodrives.FormattingEnabled = True
        Me.cbodrives.Location = New System.Drawing.Point(157, 29)
        Me.cbodrives.Name = "cbodrives"
        Me.cbodrives.Size = New System.Drawing.Size(54, 23)
        Me.cbodrives.TabIndex = 28
        '
        'lblspace
        '
        Me.lblspace.AutoSize = True
        Me.lblspace.BackColor = System.Drawing.Color.Transparent
        Me.lblspace.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblspace.Location = New System.Drawing.Point(6, 75)
        Me.lblspace.Name = "lblspace"
        Me.lblspace.Size = New System.Drawing.Size(75, 15)
        Me.lblspace.TabIndex = 26
        Me.lblspace.Text = "Space Used"
        '
        'cbosize
        '
        Me.cbosize.FormattingEnabled = True
        Me.cbosize.Items.AddRange(New Object() {"KB", "MB", "GB"})
        Me.cbosize.Location = New System.Drawing.Point(157, 69)
        Me.cbosize.Name = "cbosize"
        Me.cbosize.Size = New System.Drawing.Size(54, 23)
        Me.cbosize.TabIndex = 25
        '
        'txtpercent
        '
        Me.txtpercent.Location = New System.Drawing.Point(84, 69)
        Me.txtpercent.Name = "txtpercent"
        Me.txtpercent.Size = New System.Drawing.Size(67, 21)
        Me.txtpercent.TabIndex = 24
        Me.txtpercent.Text = "2"
        '
        'grpinterval
        '
        Me.grpinterval.Controls.Add(Me.lblsec)
        Me.grpinterval.Controls.Add(Me.lblmin)
        Me.grpinterval.Controls.Add(Me.lblhour)
        Me.grpinterval.Controls.Add(Me.lblday)
        Me.grpinterval.Controls.Add(Me.txtsecond)
        Me.grpinterval.Controls.Add(Me.txthour)
        Me.grpinterval.Controls.Add(Me.txtday)
        Me.grpinterval.Controls.Add(Me.txtminute)
        Me.grpinterval.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpinterval.Location = New System.Drawing.Point(501, 126)
        Me.grpinterval.Name = "grpinterval"
        Me.grpinterval.Size = New System.Drawing.Size(219, 79)
        Me.grpinterval.TabIndex = 44
        Me.grpinterval.TabStop = False
        Me.grpinterval.Text = "Restore Point Interval"
        '
        'lblsec
        '
        Me.lblsec.AutoSize = True
        Me.lblsec.BackColor = System.Drawing.Color.Transparent
        Me.lblsec.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblsec.Location = New System.Drawing.Point(113, 52)
        Me.lblsec.Name = "lblsec"
        Me.lblsec.Size = New System.Drawing.Size(38, 15)
        Me.lblsec.TabIndex = 40
        Me.lblsec.Text = "Sec\s"
        '
        'lblmin
        '
        Me.lblmin.AutoSize = True
        Me.lblmin.BackColor = System.Drawing.Color.Transparent
        Me.lblmin.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblmin.Location = New System.Drawing.Point(7, 52)
        Me.lblmin.Name = "lblmin"
        Me.lblmin.Size = New System.Drawing.Size(36, 15)
        Me.lblmin.TabIndex = 39
        Me.lblmin.Text = "Min\s"
        '
        'lblhour
        '
        Me.lblhour.AutoSize = True
        Me.lblhour.BackColor = System.Drawing.Color.Transparent
        Me.lblhour.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblhour.Location = New System.Drawing.Point(107, 25)
        Me.lblhour.Name = "lblhour"
        Me.lblhour.Size = New System.Drawing.Size(44, 15)
        Me.lblhour.TabIndex = 38
        Me.lblhour.Text = "Hour\s"
        '
        'lblday
        '
        Me.lblday.AutoSize = True
        Me.lblday.BackColor = System.Drawing.Color.Transparent
        Me.lblday.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblday.Location = New System.Drawing.Point(8, 25)
        Me.lblday.Name = "lblday"
        Me.lblday.Size = New System.Drawing.Size(38, 15)
        Me.lblday.TabIndex = 37
        Me.lblday.Text = "Day\s"
        '
        'txtsecond
        '
        Me.txtsecond.Location = New System.Drawing.Point(157, 49)
        Me.txtsecond.MaxLength = 2
        Me.txtsecond.Name = "txtsecond"
        Me.txtsecond.Size = New System.Drawing.Size(51, 21)
        Me.txtsecond.TabIndex = 36
        Me.txtsecond.Text = "00"
        '
        'txthour
        '
        Me.txthour.Location = New System.Drawing.Point(158, 22)
        Me.txthour.MaxLength = 2
        Me.txthour.Name = "txthour"
        Me.txthour.Size = New System.Drawing.Size(51, 21)
        Me.txthour.TabIndex = 35
        Me.txthour.Text = "00"
        '
        'txtday
        '
        Me.txtday.Location = New System.Drawing.Point(50, 22)
        Me.txtday.MaxLength = 3
        Me.txtday.Name = "txtday"
        Me.txtday.Size = New System.Drawing.Size(51, 21)
        Me.txtday.TabIndex = 34
        Me.txtday.Text = "1"
        '
        'txtminute
        '
        Me.txtminute.Location = New System.Drawing.Point(49, 49)
        Me.txtminute.MaxLength = 2
        Me.txtminute.Name = "txtminute"
        Me.txtminute.Size = New System.Drawing.Size(51, 21)
        Me.txtminute.TabIndex = 33
        Me.txtminute.Text = "00"
        '
        'piclogo
        '
        Me.piclogo.BackgroundImage = My.Resources.Resources.srm
        Me.piclogo.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.piclogo.Cursor = System.Windows.Forms.Cursors.Hand
        Me.piclogo.Location = New System.Drawing.Point(13, 424)
        Me.piclogo.Name = "piclogo"
        Me.piclogo.Size = New System.Drawing.Size(705, 77)
        Me.piclogo.TabIndex = 47
        Me.piclogo.TabStop = False
        '
        'picicon
        '
        Me.picicon.BackgroundImage = My.Resources.Resources.srmlogo
        Me.picicon.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.picicon.Location = New System.Drawing.Point(597, 279)
        Me.picicon.Name = "picicon"
        Me.picicon.Size = New System.Drawing.Size(124, 124)
        Me.picicon.TabIndex = 46
        Me.picicon.TabStop = False
        '
        'picdonate
        '
        Me.picdonate.BackgroundImage = My.Resources.Resources.donatebutton
        Me.picdonate.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.picdonate.Cursor = System.Windows.Forms.Cursors.Hand
        Me.picdonate.Location = New System.Drawing.Point(307, 380)
        Me.picdonate.Name = "picdonate"
        Me.picdonate.Size = New System.Drawing.Size(92, 48)
        Me.picdonate.TabIndex = 45
        Me.picdonate.TabStop = False
        '
        'pnlborder
        '
        Me.pnlborder.BackColor = System.Drawing.SystemColors.Menu
        Me.pnlborder.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlborder.Controls.Add(Me.progress)
        Me.pnlborder.Controls.Add(Me.listrespoints)
        Me.pnlborder.Location = New System.Drawing.Point(13, 11)
        Me.pnlborder.Name = "pnlborder"
        Me.pnlborder.Size = New System.Drawing.Size(483, 363)
        Me.pnlborder.TabIndex = 48
        '
        'lblauthor
        '
        Me.lblauthor.BackColor = System.Drawing.Color.Transparent
        Me.lblauthor.Font = New System.Drawing.Font("Segoe UI Semibold", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblauthor.Location = New System.Drawing.Point(535, 491)
        Me.lblauthor.Name = "lblauthor"
        Me.lblauthor.Size = New System.Drawing.Size(161, 15)
        Me.lblauthor.TabIndex = 49
        Me.lblauthor.Text = "Created By: Sam Example"
        '
        'btndefault
        '
        Me.btndefault.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btndefault.Location = New System.Drawing.Point(503, 270)
        Me.btndefault.Name = "btndefault"
        Me.btndefault.Size = New System.Drawing.Size(92, 49)
        Me.btndefault.TabIndex = 50
        Me.btndefault.Text = "Defaults"
        Me.btndefault.UseVisualStyleBackColor = True
        '
        'srmtips
        '
        Me.srmtips.IsBalloon = True
        '
        'grptimetolive
        '
        Me.grptimetolive.Controls.Add(Me.lblday2)
        Me.grptimetolive.Controls.Add(Me.txtday2)
        Me.grptimetolive.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grptimetolive.Location = New System.Drawing.Point(502, 211)
        Me.grptimetolive.Name = "grptimetolive"
        Me.grptimetolive.Size = New System.Drawing.Size(219, 53)
        Me.grptimetolive.TabIndex = 55
        Me.grptimetolive.TabStop = False
        Me.grptimetolive.Text = "Restore Point Time to Live"
        '
        'lblday2
        '
        Me.lblday2.AutoSize = True
        Me.lblday2.BackColor = System.Drawing.Color.Transparent
        Me.lblday2.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblday2.Location = New System.Drawing.Point(8, 25)
        Me.lblday2.Name = "lblday2"
        Me.lblday2.Size = New System.Drawing.Size(38, 15)
        Me.lblday2.TabIndex = 37
        Me.lblday2.Text = "Day\s"
        '
        'txtday2
        '
        Me.txtday2.Location = New System.Drawing.Point(50, 22)
        Me.txtday2.MaxLength = 3
        Me.txtday2.Name = "txtday2"
        Me.txtday2.Size = New System.Drawing.Size(51, 21)
        Me.txtday2.TabIndex = 34
        Me.txtday2.Text = "90"
        '
        'txtsize
        '
        Me.txtsize.Location = New System.Drawing.Point(775, 118)
        Me.txtsize.Name = "txtsize"
        Me.txtsize.Size = New System.Drawing.Size(100, 20)
        Me.txtsize.TabIndex = 52
        '
        'txtdrive
        '
        Me.txtdrive.Location = New System.Drawing.Point(775, 67)
        Me.txtdrive.Name = "txtdrive"
        Me.txtdrive.Size = New System.Drawing.Size(100, 20)
        Me.txtdrive.TabIndex = 51
        '
        'lblrespoints
        '
        Me.lblrespoints.AutoSize = True
        Me.lblrespoints.Location = New System.Drawing.Point(811, 173)
        Me.lblrespoints.Name = "lblrespoints"
        Me.lblrespoints.Size = New System.Drawing.Size(39, 13)
        Me.lblrespoints.TabIndex = 56
        Me.lblrespoints.Text = "Label1"
        '
        'lbltotal
        '
        Me.lbltotal.AutoSize = True
        Me.lbltotal.Location = New System.Drawing.Point(814, 148)
        Me.lbltotal.Name = "lbltotal"
        Me.lbltotal.Size = New System.Drawing.Size(39, 13)
        Me.lbltotal.TabIndex = 57
        Me.lbltotal.Text = "Label1"
        '
        'main
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Window
        Me.ClientSize = New System.Drawing.Size(728, 513)
        Me.Controls.Add(Me.lbltotal)
        Me.Controls.Add(Me.lblrespoints)
        Me.Controls.Add(Me.grptimetolive)
        Me.Controls.Add(Me.txtsize)
        Me.Controls.Add(Me.txtdrive)
        Me.Controls.Add(Me.picdonate)
        Me.Controls.Add(Me.btnmkpoints)
        Me.Controls.Add(Me.btnrmvres)
        Me.Controls.Add(Me.btnrespoints)
        Me.Controls.Add(Me.btndefault)
        Me.Controls.Add(Me.btnclose)
        Me.Controls.Add(Me.btnabout)
        Me.Controls.Add(Me.lblauthor)
        Me.Controls.Add(Me.pnlborder)
        Me.Controls.Add(Me.lblnote)
        Me.Controls.Add(Me.piclogo)
        Me.Controls.Add(Me.grpinterval)
        Me.Controls.Add(Me.btnchange)
        Me.Controls.Add(Me.picicon)
        Me.Controls.Add(Me.grpspace)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "main"
        Me.Text = "System Restore Manager"
        Me.grpspace.ResumeLayout(False)
        Me.grpspace.PerformLayout()
        Me.grpinterval.ResumeLayout(False)
        Me.grpinterval.PerformLayout()
        CType(Me.piclogo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picicon, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picdonate, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlborder.ResumeLayout(False)
        Me.grptimetolive.ResumeLayout(False)
        Me.grptimetolive.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents listrespoints As System.Windows.Forms.ListView
    Friend WithEvents clmsequence As System.Windows.Forms.ColumnHeader
    Friend WithEvents clmdate As System.Windows.Forms.ColumnHeader
    Friend WithEvents clmdescription As System.Windows.Forms.ColumnHeader
    Friend WithEvents clmtype As System.Windows.Forms.ColumnHeader
    Friend WithEvents progress As System.Windows.Forms.ProgressBar
    Friend WithEvents btnabout As System.Windows.Forms.Button
    Friend WithEvents btnclose As System.Windows.Forms.Button
    Friend WithEvents btnrespoints As System.Windows.Forms.Button
    Friend WithEvents btnrmvres As System.Windows.Forms.Button
    Friend WithEvents btnmkpoints As System.Windows.Forms.Button
    Friend WithEvents btnchange As System.Windows.Forms.Button
    Friend WithEvents lblnote As System.Windows.Forms.Label
    Friend WithEvents grpspace As System.Windows.Forms.GroupBox
    Friend WithEvents grpinterval As System.Windows.Forms.GroupBox
    Friend WithEvents picdonate As System.Windows.Forms.PictureBox
    Friend WithEvents picicon As System.Windows.Forms.PictureBox
    Friend WithEvents piclogo As System.Windows.Forms.PictureBox
    Friend WithEvents pnlborder As System.Windows.Forms.Panel
    Friend WithEvents lblauthor As System.Windows.Forms.Label
    Friend WithEvents lbldrive As System.Windows.Forms.Label
    Friend WithEvents cbodrives As System.Windows.Forms.ComboBox
    Friend WithEvents lblspace As System.Windows.Forms.Label
    Friend WithEvents cbosize As System.Windows.Forms.ComboBox
    Friend WithEvents txtpercent As System.Windows.Forms.TextBox
    Friend WithEvents lblsec As System.Windows.Forms.Label
    Friend WithEvents lblmin As System.Windows.Forms.Label
    Friend WithEvents lblhour As System.Windows.Forms.Label
    Friend WithEvents lblday As System.Windows.Forms.Label
    Friend WithEvents txtsecond As System.Windows.Forms.TextBox
    Friend WithEvents txthour As System.Windows.Forms.TextBox
    Friend WithEvents txtday As System.Windows.Forms.TextBox
    Friend WithEvents txtminute As System.Windows.Forms.TextBox
    Friend WithEvents btndefault As System.Windows.Forms.Button
    Friend WithEvents timrres As System.Windows.Forms.Timer
    Friend WithEvents srmtips As System.Windows.Forms.ToolTip
    Friend WithEvents grptimetolive As System.Windows.Forms.GroupBox
    Friend WithEvents lblday2 As System.Windows.Forms.Label
    Friend WithEvents txtday2 As System.Windows.Forms.TextBox
    Friend WithEvents txtsize As System.Windows.Forms.TextBox
    Friend WithEvents txtdrive As System.Windows.Forms.TextBox
    Friend WithEvents lblrespoints As System.Windows.Forms.Label
    Friend WithEvents lbltotal As System.Windows.Forms.Label

End Class
