<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class update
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
    Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(update))
    Me.ProgressBar1 = New System.Windows.Forms.ProgressBar()
    Me.Label1 = New System.Windows.Forms.Label()
    Me.ver = New System.Windows.Forms.Label()
    Me.abbrechen = New System.Windows.Forms.Button()
    Me.BackgroundWorker1 = New System.ComponentModel.BackgroundWorker()
    Me.startclose = New System.Windows.Forms.Button()
    Me.detailausgabe = New System.Windows.Forms.RichTextBox()
    Me.percent = New System.Windows.Forms.Label()
    Me.SuspendLayout()
    '
    'ProgressBar1
    '
    Me.ProgressBar1.Location = New System.Drawing.Point(33, 66)
    Me.ProgressBar1.MarqueeAnimationSpeed = 20
    Me.ProgressBar1.Name = "ProgressBar1"
    Me.ProgressBar1.Size = New System.Drawing.Size(635, 44)
    Me.ProgressBar1.Style = System.Windows.Forms.ProgressBarStyle.Marquee
    Me.ProgressBar1.TabIndex = 0
    '
    'Label1
    '
    Me.Label1.AutoSize = True
    Me.Label1.BackColor = System.Drawing.Color.Transparent
    Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 24.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.Label1.ForeColor = System.Drawing.SystemColors.Control
    Me.Label1.Location = New System.Drawing.Point(26, 9)
    Me.Label1.Name = "Label1"
    Me.Label1.Size = New System.Drawing.Size(363, 37)
    Me.Label1.TabIndex = 1
    Me.Label1.Text = "Dezimalrechner Updater"
    '
    'ver
    '
    Me.ver.AutoSize = True
    Me.ver.BackColor = System.Drawing.Color.Transparent
    Me.ver.Location = New System.Drawing.Point(600, 375)
    Me.ver.Name = "ver"
    Me.ver.Size = New System.Drawing.Size(85, 13)
    Me.ver.TabIndex = 3
    Me.ver.Text = "Updater Ver. 2.3"
    '
    'abbrechen
    '
    Me.abbrechen.Location = New System.Drawing.Point(33, 365)
    Me.abbrechen.Name = "abbrechen"
    Me.abbrechen.Size = New System.Drawing.Size(78, 23)
    Me.abbrechen.TabIndex = 4
    Me.abbrechen.Text = "Schließen"
    Me.abbrechen.UseVisualStyleBackColor = True
    '
    'startclose
    '
    Me.startclose.Location = New System.Drawing.Point(117, 365)
    Me.startclose.Name = "startclose"
    Me.startclose.Size = New System.Drawing.Size(109, 23)
    Me.startclose.TabIndex = 6
    Me.startclose.Text = "Anwendung Starten"
    Me.startclose.UseVisualStyleBackColor = True
    '
    'detailausgabe
    '
    Me.detailausgabe.Location = New System.Drawing.Point(33, 116)
    Me.detailausgabe.Name = "detailausgabe"
    Me.detailausgabe.ReadOnly = True
    Me.detailausgabe.Size = New System.Drawing.Size(635, 243)
    Me.detailausgabe.TabIndex = 7
    Me.detailausgabe.Text = ""
    '
    'percent
    '
    Me.percent.AutoSize = True
    Me.percent.BackColor = System.Drawing.Color.Transparent
    Me.percent.Font = New System.Drawing.Font("Palatino Linotype", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.percent.ForeColor = System.Drawing.SystemColors.ButtonFace
    Me.percent.Location = New System.Drawing.Point(598, 16)
    Me.percent.Name = "percent"
    Me.percent.Size = New System.Drawing.Size(30, 28)
    Me.percent.TabIndex = 8
    Me.percent.Text = "%"
    '
    'update
    '
    Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
    Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
    Me.BackgroundImage = Global.Updater.My.Resources.Resources.test
    Me.ClientSize = New System.Drawing.Size(700, 400)
    Me.Controls.Add(Me.percent)
    Me.Controls.Add(Me.detailausgabe)
    Me.Controls.Add(Me.startclose)
    Me.Controls.Add(Me.abbrechen)
    Me.Controls.Add(Me.ver)
    Me.Controls.Add(Me.Label1)
    Me.Controls.Add(Me.ProgressBar1)
    Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
    Me.Icon = CType(resources.GetObject("$this.Icon"),System.Drawing.Icon)
    Me.Name = "update"
    Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
    Me.Text = "Form1"
    Me.ResumeLayout(false)
    Me.PerformLayout

End Sub
    Friend WithEvents ProgressBar1 As System.Windows.Forms.ProgressBar
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents ver As System.Windows.Forms.Label
    Friend WithEvents abbrechen As System.Windows.Forms.Button
    Friend WithEvents BackgroundWorker1 As System.ComponentModel.BackgroundWorker
    Friend WithEvents startclose As System.Windows.Forms.Button
    Friend WithEvents detailausgabe As System.Windows.Forms.RichTextBox
    Friend WithEvents percent As System.Windows.Forms.Label
End Class
