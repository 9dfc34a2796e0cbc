<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Bids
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
        Me.LblBid = New System.Windows.Forms.Label()
        Me.NudBid = New System.Windows.Forms.NumericUpDown()
        Me.BtnBid = New System.Windows.Forms.Button()
        CType(Me.NudBid, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'LblBid
        '
        Me.LblBid.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.LblBid.Location = New System.Drawing.Point(12, 12)
        Me.LblBid.Name = "LblBid"
        Me.LblBid.Size = New System.Drawing.Size(236, 40)
        Me.LblBid.Text = "How many tricks will you take? A bid of 0 is Nil for 100 points."
        '
        'NudBid
        '
        Me.NudBid.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold)
        Me.NudBid.Location = New System.Drawing.Point(12, 60)
        Me.NudBid.Maximum = New Decimal(New Integer() {13, 0, 0, 0})
        Me.NudBid.Name = "NudBid"
        Me.NudBid.Size = New System.Drawing.Size(80, 24)
        Me.NudBid.TabIndex = 0
        '
        'BtnBid
        '
        Me.BtnBid.BackColor = System.Drawing.Color.Orange
        Me.BtnBid.Location = New System.Drawing.Point(148, 56)
        Me.BtnBid.Name = "BtnBid"
        Me.BtnBid.Size = New System.Drawing.Size(100, 30)
        Me.BtnBid.TabIndex = 1
        Me.BtnBid.Text = "Bid"
        Me.BtnBid.UseVisualStyleBackColor = False
        '
        'Bids
        '
        Me.AcceptButton = Me.BtnBid
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.BurlyWood
        Me.ClientSize = New System.Drawing.Size(260, 100)
        Me.ControlBox = False
        Me.Controls.Add(Me.LblBid)
        Me.Controls.Add(Me.NudBid)
        Me.Controls.Add(Me.BtnBid)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Name = "Bids"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Make your bid"
        CType(Me.NudBid, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents LblBid As System.Windows.Forms.Label
    Friend WithEvents NudBid As System.Windows.Forms.NumericUpDown
    Friend WithEvents BtnBid As System.Windows.Forms.Button
End Class
