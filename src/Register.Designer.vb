<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Register
    Inherits System.Windows.Forms.Form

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

    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.LblReminder = New System.Windows.Forms.Label()
        Me.BtnContinue = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'LblReminder
        '
        Me.LblReminder.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold)
        Me.LblReminder.Location = New System.Drawing.Point(12, 12)
        Me.LblReminder.Name = "LblReminder"
        Me.LblReminder.Size = New System.Drawing.Size(336, 80)
        Me.LblReminder.Text = "This copy of Joker Spades is not registered. Registering costs only $12: choose Register Now - Only $12 on the menu."
        '
        'BtnContinue
        '
        Me.BtnContinue.BackColor = System.Drawing.Color.Orange
        Me.BtnContinue.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.BtnContinue.Location = New System.Drawing.Point(248, 100)
        Me.BtnContinue.Name = "BtnContinue"
        Me.BtnContinue.Size = New System.Drawing.Size(100, 30)
        Me.BtnContinue.TabIndex = 0
        Me.BtnContinue.Text = "Continue"
        Me.BtnContinue.UseVisualStyleBackColor = False
        '
        'Register
        '
        Me.AcceptButton = Me.BtnContinue
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.BurlyWood
        Me.CancelButton = Me.BtnContinue
        Me.ClientSize = New System.Drawing.Size(360, 142)
        Me.Controls.Add(Me.LblReminder)
        Me.Controls.Add(Me.BtnContinue)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Register"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Joker Spades - Unregistered Version"
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents LblReminder As System.Windows.Forms.Label
    Friend WithEvents BtnContinue As System.Windows.Forms.Button
End Class
