<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class btnLoadPagesSynchronous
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
        Me.btnLoadPagesAsync = New System.Windows.Forms.Button()
        Me.wb4 = New System.Windows.Forms.WebBrowser()
        Me.wb2 = New System.Windows.Forms.WebBrowser()
        Me.wb3 = New System.Windows.Forms.WebBrowser()
        Me.wb1 = New System.Windows.Forms.WebBrowser()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.btnLoadPagesSync = New System.Windows.Forms.Button()
        Me.lblElapsedSynch = New System.Windows.Forms.Label()
        Me.lblElapsedAsync = New System.Windows.Forms.Label()
        Me.btnIncorrectAsync = New System.Windows.Forms.Button()
        Me.btnLambdaAsync = New System.Windows.Forms.Button()
        Me.btnButtonAsync = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'btnLoadPagesAsync
        '
        Me.btnLoadPagesAsync.BackColor = System.Drawing.SystemColors.Control
        Me.btnLoadPagesAsync.Location = New System.Drawing.Point(509, 714)
        Me.btnLoadPagesAsync.Name = "btnLoadPagesAsync"
        Me.btnLoadPagesAsync.Size = New System.Drawing.Size(175, 23)
        Me.btnLoadPagesAsync.TabIndex = 0
        Me.btnLoadPagesAsync.Text = "Load Pages Asynchronous"
        Me.btnLoadPagesAsync.UseVisualStyleBackColor = False
        '
        'wb4
        '
        Me.wb4.Location = New System.Drawing.Point(509, 393)
        Me.wb4.MinimumSize = New System.Drawing.Size(20, 20)
        Me.wb4.Name = "wb4"
        Me.wb4.ScriptErrorsSuppressed = True
        Me.wb4.Size = New System.Drawing.Size(490, 315)
        Me.wb4.TabIndex = 8
        '
        'wb2
        '
        Me.wb2.Location = New System.Drawing.Point(509, 33)
        Me.wb2.MinimumSize = New System.Drawing.Size(20, 20)
        Me.wb2.Name = "wb2"
        Me.wb2.ScriptErrorsSuppressed = True
        Me.wb2.Size = New System.Drawing.Size(490, 327)
        Me.wb2.TabIndex = 10
        '
        'wb3
        '
        Me.wb3.Location = New System.Drawing.Point(4, 393)
        Me.wb3.MinimumSize = New System.Drawing.Size(20, 20)
        Me.wb3.Name = "wb3"
        Me.wb3.ScriptErrorsSuppressed = True
        Me.wb3.Size = New System.Drawing.Size(490, 317)
        Me.wb3.TabIndex = 11
        '
        'wb1
        '
        Me.wb1.Location = New System.Drawing.Point(4, 33)
        Me.wb1.MinimumSize = New System.Drawing.Size(20, 20)
        Me.wb1.Name = "wb1"
        Me.wb1.ScriptErrorsSuppressed = True
        Me.wb1.Size = New System.Drawing.Size(490, 327)
        Me.wb1.TabIndex = 12
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlLightLight
        Me.Label1.Location = New System.Drawing.Point(12, 13)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(168, 13)
        Me.Label1.TabIndex = 13
        Me.Label1.Text = "Page 1 - Longer Load Time Async"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.ForeColor = System.Drawing.SystemColors.ControlLightLight
        Me.Label2.Location = New System.Drawing.Point(506, 13)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(169, 13)
        Me.Label2.TabIndex = 14
        Me.Label2.Text = "Page 2 - Shorter Load Time Async"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.ForeColor = System.Drawing.SystemColors.ControlLightLight
        Me.Label3.Location = New System.Drawing.Point(12, 373)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(168, 13)
        Me.Label3.TabIndex = 15
        Me.Label3.Text = "Page 3 - Longer Load Time Async"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.ForeColor = System.Drawing.SystemColors.ControlLightLight
        Me.Label4.Location = New System.Drawing.Point(506, 373)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(169, 13)
        Me.Label4.TabIndex = 16
        Me.Label4.Text = "Page 4 - Shorter Load Time Async"
        '
        'btnLoadPagesSync
        '
        Me.btnLoadPagesSync.BackColor = System.Drawing.SystemColors.Control
        Me.btnLoadPagesSync.Location = New System.Drawing.Point(319, 714)
        Me.btnLoadPagesSync.Name = "btnLoadPagesSync"
        Me.btnLoadPagesSync.Size = New System.Drawing.Size(175, 23)
        Me.btnLoadPagesSync.TabIndex = 17
        Me.btnLoadPagesSync.Text = "Load Pages Synchronous"
        Me.btnLoadPagesSync.UseVisualStyleBackColor = False
        '
        'lblElapsedSynch
        '
        Me.lblElapsedSynch.ForeColor = System.Drawing.SystemColors.ControlLightLight
        Me.lblElapsedSynch.Location = New System.Drawing.Point(12, 719)
        Me.lblElapsedSynch.Name = "lblElapsedSynch"
        Me.lblElapsedSynch.Size = New System.Drawing.Size(283, 13)
        Me.lblElapsedSynch.TabIndex = 18
        '
        'lblElapsedAsync
        '
        Me.lblElapsedAsync.ForeColor = System.Drawing.SystemColors.ControlLightLight
        Me.lblElapsedAsync.Location = New System.Drawing.Point(727, 719)
        Me.lblElapsedAsync.Name = "lblElapsedAsync"
        Me.lblElapsedAsync.Size = New System.Drawing.Size(272, 13)
        Me.lblElapsedAsync.TabIndex = 19
        Me.lblElapsedAsync.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'btnIncorrectAsync
        '
        Me.btnIncorrectAsync.BackColor = System.Drawing.SystemColors.Control
        Me.btnIncorrectAsync.Location = New System.Drawing.Point(402, 5)
        Me.btnIncorrectAsync.Name = "btnIncorrectAsync"
        Me.btnIncorrectAsync.Size = New System.Drawing.Size(92, 23)
        Me.btnIncorrectAsync.TabIndex = 20
        Me.btnIncorrectAsync.Text = "Incorrect Async"
        Me.btnIncorrectAsync.UseVisualStyleBackColor = False
        '
        'btnLambdaAsync
        '
        Me.btnLambdaAsync.BackColor = System.Drawing.SystemColors.Control
        Me.btnLambdaAsync.Location = New System.Drawing.Point(907, 5)
        Me.btnLambdaAsync.Name = "btnLambdaAsync"
        Me.btnLambdaAsync.Size = New System.Drawing.Size(92, 23)
        Me.btnLambdaAsync.TabIndex = 21
        Me.btnLambdaAsync.Text = "Lambda Async"
        Me.btnLambdaAsync.UseVisualStyleBackColor = False
        '
        'btnButtonAsync
        '
        Me.btnButtonAsync.BackColor = System.Drawing.SystemColors.Control
        Me.btnButtonAsync.Location = New System.Drawing.Point(402, 366)
        Me.btnButtonAsync.Name = "btnButtonAsync"
        Me.btnButtonAsync.Size = New System.Drawing.Size(92, 23)
        Me.btnButtonAsync.TabIndex = 22
        Me.btnButtonAsync.Text = "Button Async"
        Me.btnButtonAsync.UseVisualStyleBackColor = False
        '
        'btnLoadPagesSynchronous
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.ControlDarkDark
        Me.ClientSize = New System.Drawing.Size(1011, 741)
        Me.Controls.Add(Me.btnButtonAsync)
        Me.Controls.Add(Me.btnLambdaAsync)
        Me.Controls.Add(Me.btnIncorrectAsync)
        Me.Controls.Add(Me.lblElapsedAsync)
        Me.Controls.Add(Me.lblElapsedSynch)
        Me.Controls.Add(Me.btnLoadPagesSync)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.wb1)
        Me.Controls.Add(Me.wb3)
        Me.Controls.Add(Me.wb2)
        Me.Controls.Add(Me.wb4)
        Me.Controls.Add(Me.btnLoadPagesAsync)
        Me.Name = "btnLoadPagesSynchronous"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Visual Studio Magazine On VB - January 2012"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents btnLoadPagesAsync As System.Windows.Forms.Button
    Friend WithEvents wb4 As System.Windows.Forms.WebBrowser
    Friend WithEvents wb2 As System.Windows.Forms.WebBrowser
    Friend WithEvents wb3 As System.Windows.Forms.WebBrowser
    Friend WithEvents wb1 As System.Windows.Forms.WebBrowser
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents btnLoadPagesSync As System.Windows.Forms.Button
    Friend WithEvents lblElapsedSynch As System.Windows.Forms.Label
    Friend WithEvents lblElapsedAsync As System.Windows.Forms.Label
    Friend WithEvents btnIncorrectAsync As System.Windows.Forms.Button
    Friend WithEvents btnLambdaAsync As System.Windows.Forms.Button
    Friend WithEvents btnButtonAsync As System.Windows.Forms.Button

End Class
