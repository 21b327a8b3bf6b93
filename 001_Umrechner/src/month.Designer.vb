<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class month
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(month))
        Me.Monate = New System.Windows.Forms.ComboBox()
        Me.submit = New System.Windows.Forms.Button()
        Me.cancel = New System.Windows.Forms.Button()
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.autoMonat = New System.Windows.Forms.CheckBox()
        Me.TableLayoutPanel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Monate
        '
        Me.Monate.FormattingEnabled = True
        Me.Monate.Items.AddRange(New Object() {"Januar", "Februar", "März", "April", "Mai", "Juni", "Juli", "August", "September", "Oktober", "November", "Dezember"})
        Me.Monate.Location = New System.Drawing.Point(12, 12)
        Me.Monate.Name = "Monate"
        Me.Monate.Size = New System.Drawing.Size(121, 21)
        Me.Monate.TabIndex = 0
        '
        'submit
        '
        Me.submit.Location = New System.Drawing.Point(3, 3)
        Me.submit.Name = "submit"
        Me.submit.Size = New System.Drawing.Size(74, 21)
        Me.submit.TabIndex = 1
        Me.submit.Text = "OK"
        Me.submit.UseVisualStyleBackColor = True
        '
        'cancel
        '
        Me.cancel.Location = New System.Drawing.Point(83, 3)
        Me.cancel.Name = "cancel"
        Me.cancel.Size = New System.Drawing.Size(75, 21)
        Me.cancel.TabIndex = 2
        Me.cancel.Text = "Abbrechen"
        Me.cancel.UseVisualStyleBackColor = True
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.ColumnCount = 2
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.submit, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.cancel, 1, 0)
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(111, 212)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 1
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 27.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(161, 27)
        Me.TableLayoutPanel1.TabIndex = 3
        '
        'autoMonat
        '
        Me.autoMonat.AutoSize = True
        Me.autoMonat.Location = New System.Drawing.Point(139, 14)
        Me.autoMonat.Name = "autoMonat"
        Me.autoMonat.Size = New System.Drawing.Size(149, 17)
        Me.autoMonat.TabIndex = 4
        Me.autoMonat.Text = "Aktuellen Monat anzeigen"
        Me.autoMonat.UseVisualStyleBackColor = True
        '
        'month
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(284, 247)
        Me.Controls.Add(Me.autoMonat)
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.Controls.Add(Me.Monate)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "month"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Bitte Monat auswählen"
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Monate As System.Windows.Forms.ComboBox
    Friend WithEvents submit As System.Windows.Forms.Button
    Friend WithEvents cancel As System.Windows.Forms.Button
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents autoMonat As System.Windows.Forms.CheckBox
End Class
