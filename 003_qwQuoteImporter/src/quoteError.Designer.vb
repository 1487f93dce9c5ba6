<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
    Partial Class quoteError
    Inherits Krypton.Toolkit.KryptonForm

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(quoteError))
        Me.KryptonPanel = New Krypton.Toolkit.KryptonPanel()
        Me.btnNo = New Krypton.Toolkit.KryptonButton()
        Me.btnSend = New Krypton.Toolkit.KryptonButton()
        Me.txtError = New Krypton.Toolkit.KryptonTextBox()
        Me.lblError = New Krypton.Toolkit.KryptonLabel()
        Me.KryptonLabel1 = New Krypton.Toolkit.KryptonLabel()
        Me.KryptonManager = New Krypton.Toolkit.KryptonManager(Me.components)
        CType(Me.KryptonPanel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.KryptonPanel.SuspendLayout()
        Me.SuspendLayout()
        '
        'KryptonPanel
        '
        Me.KryptonPanel.Controls.Add(Me.btnNo)
        Me.KryptonPanel.Controls.Add(Me.btnSend)
        Me.KryptonPanel.Controls.Add(Me.txtError)
        Me.KryptonPanel.Controls.Add(Me.lblError)
        Me.KryptonPanel.Controls.Add(Me.KryptonLabel1)
        Me.KryptonPanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.KryptonPanel.Location = New System.Drawing.Point(0, 0)
        Me.KryptonPanel.Name = "KryptonPanel"
        Me.KryptonPanel.Size = New System.Drawing.Size(404, 183)
        Me.KryptonPanel.TabIndex = 0
        '
        'btnNo
        '
        Me.btnNo.Location = New System.Drawing.Point(17, 264)
        Me.btnNo.Name = "btnNo"
        Me.btnNo.Size = New System.Drawing.Size(90, 25)
        Me.btnNo.TabIndex = 5
        Me.btnNo.Values.Text = "No Thanks"
        Me.btnNo.Visible = False
        '
        'btnSend
        '
        Me.btnSend.Location = New System.Drawing.Point(303, 146)
        Me.btnSend.Name = "btnSend"
        Me.btnSend.Size = New System.Drawing.Size(90, 25)
        Me.btnSend.TabIndex = 4
        Me.btnSend.Values.Text = "OK"
        '
        'txtError
        '
        Me.txtError.Location = New System.Drawing.Point(49, 38)
        Me.txtError.Multiline = True
        Me.txtError.Name = "txtError"
        Me.txtError.ReadOnly = True
        Me.txtError.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtError.Size = New System.Drawing.Size(344, 102)
        Me.txtError.TabIndex = 3
        '
        'lblError
        '
        Me.lblError.Location = New System.Drawing.Point(12, 38)
        Me.lblError.Name = "lblError"
        Me.lblError.Size = New System.Drawing.Size(40, 20)
        Me.lblError.TabIndex = 1
        Me.lblError.Values.Text = "Error:"
        '
        'KryptonLabel1
        '
        Me.KryptonLabel1.Location = New System.Drawing.Point(12, 12)
        Me.KryptonLabel1.Name = "KryptonLabel1"
        Me.KryptonLabel1.Size = New System.Drawing.Size(224, 20)
        Me.KryptonLabel1.TabIndex = 0
        Me.KryptonLabel1.Values.Text = "We were unable to process your quote. " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        '
        'quoteError
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(404, 183)
        Me.Controls.Add(Me.KryptonPanel)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "quoteError"
        Me.Text = "Quote Parsing Error"
        CType(Me.KryptonPanel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.KryptonPanel.ResumeLayout(False)
        Me.KryptonPanel.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents KryptonPanel As Krypton.Toolkit.KryptonPanel
    Friend WithEvents KryptonManager As Krypton.Toolkit.KryptonManager
    Friend WithEvents btnNo As Krypton.Toolkit.KryptonButton
    Friend WithEvents btnSend As Krypton.Toolkit.KryptonButton
    Friend WithEvents txtError As Krypton.Toolkit.KryptonTextBox
    Friend WithEvents lblError As Krypton.Toolkit.KryptonLabel
    Friend WithEvents KryptonLabel1 As Krypton.Toolkit.KryptonLabel
End Class
