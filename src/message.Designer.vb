<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class message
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(message))
        Me.btnno = New System.Windows.Forms.Button
        Me.btnenable = New System.Windows.Forms.Button
        Me.Label1 = New System.Windows.Forms.Label
        Me.SuspendLayout()
        '
        'btnno
        '
        Me.btnno.Location = New System.Drawing.Point(163, 102)
        Me.btnno.Name = "btnno"
        Me.btnno.Size = New System.Drawing.Size(92, 56)
        Me.btnno.TabIndex = 8
        Me.btnno.Text = "Close"
        Me.btnno.UseVisualStyleBackColor = True
        '
        'btnenable
        '
        Me.btnenable.Location = New System.Drawing.Point(33, 102)
        Me.btnenable.Name = "btnenable"
        Me.btnenable.Size = New System.Drawing.Size(92, 56)
        Me.btnenable.TabIndex = 7
        Me.btnenable.Text = "Enable "
        Me.btnenable.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(2, 9)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(289, 90)
        Me.Label1.TabIndex = 6
        Me.Label1.Text = "System Restore is currently disabled,You must enable System Restore to create a " & _
            "System Restore Point.   Would you like to enable System Restore and try again ?"
        '
        'message
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(284, 163)
        Me.Controls.Add(Me.btnno)
        Me.Controls.Add(Me.btnenable)
        Me.Controls.Add(Me.Label1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "message"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "System restore Disabled"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents btnno As System.Windows.Forms.Button
    Friend WithEvents btnenable As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
End Class
