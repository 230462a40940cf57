<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmLoader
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmLoader))
        Me.cmdLoader = New System.Windows.Forms.Button
        Me.SuspendLayout()
        '
        'cmdLoader
        '
        Me.cmdLoader.Font = New System.Drawing.Font("Eras Light ITC", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdLoader.Location = New System.Drawing.Point(181, 247)
        Me.cmdLoader.Name = "cmdLoader"
        Me.cmdLoader.Size = New System.Drawing.Size(154, 44)
        Me.cmdLoader.TabIndex = 0
        Me.cmdLoader.Text = "&New Thread"
        Me.cmdLoader.UseVisualStyleBackColor = True
        '
        'frmLoader
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackgroundImage = My.Resources.Resources.cat_thief
        Me.ClientSize = New System.Drawing.Size(347, 294)
        Me.Controls.Add(Me.cmdLoader)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MaximumSize = New System.Drawing.Size(363, 330)
        Me.Name = "frmLoader"
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Hide
        Me.Text = "4chan Image Thief"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents cmdLoader As System.Windows.Forms.Button

End Class
