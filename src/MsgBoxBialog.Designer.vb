<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class MsgBoxBialog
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(MsgBoxBialog))
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.Tauschen_Button = New System.Windows.Forms.Button()
        Me.Gruppieren_Button = New System.Windows.Forms.Button()
        Me.Verschieben_Button = New System.Windows.Forms.Button()
        Me.Cancel_Button = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.TableLayoutPanel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TableLayoutPanel1.ColumnCount = 4
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 234.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 110.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.Tauschen_Button, 1, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.Gruppieren_Button, 2, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.Verschieben_Button, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.Cancel_Button, 3, 0)
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(15, 77)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 1
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(603, 29)
        Me.TableLayoutPanel1.TabIndex = 0
        '
        'Tauschen_Button
        '
        Me.Tauschen_Button.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.Tauschen_Button.Location = New System.Drawing.Point(132, 3)
        Me.Tauschen_Button.Name = "Tauschen_Button"
        Me.Tauschen_Button.Size = New System.Drawing.Size(123, 22)
        Me.Tauschen_Button.TabIndex = 1
        Me.Tauschen_Button.Text = "Tauschen"
        Me.Tauschen_Button.UseVisualStyleBackColor = False
        '
        'Gruppieren_Button
        '
        Me.Gruppieren_Button.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.Gruppieren_Button.Location = New System.Drawing.Point(261, 3)
        Me.Gruppieren_Button.Name = "Gruppieren_Button"
        Me.Gruppieren_Button.Size = New System.Drawing.Size(144, 23)
        Me.Gruppieren_Button.TabIndex = 2
        Me.Gruppieren_Button.Text = "Gruppieren"
        Me.Gruppieren_Button.UseVisualStyleBackColor = False
        '
        'Verschieben_Button
        '
        Me.Verschieben_Button.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Verschieben_Button.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.Verschieben_Button.Location = New System.Drawing.Point(3, 3)
        Me.Verschieben_Button.Name = "Verschieben_Button"
        Me.Verschieben_Button.Size = New System.Drawing.Size(123, 23)
        Me.Verschieben_Button.TabIndex = 0
        Me.Verschieben_Button.Text = "Verschieben"
        Me.Verschieben_Button.UseVisualStyleBackColor = False
        '
        'Cancel_Button
        '
        Me.Cancel_Button.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Cancel_Button.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.Cancel_Button.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Cancel_Button.Location = New System.Drawing.Point(495, 3)
        Me.Cancel_Button.Name = "Cancel_Button"
        Me.Cancel_Button.Size = New System.Drawing.Size(105, 23)
        Me.Cancel_Button.TabIndex = 1
        Me.Cancel_Button.Text = "Abbrechen"
        Me.Cancel_Button.UseVisualStyleBackColor = False
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Font = New System.Drawing.Font("Calibri", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(11, 9)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(614, 46)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "Der Programmplatz auf den der Kanal verschoben werden soll existiert bereits." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Sie" & _
            " haben folgende Möglichkeiten..."
        '
        'MsgBoxBialog
        '
        Me.AcceptButton = Me.Verschieben_Button
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.BackgroundImage = My.Resources.Resources.bgM2
        Me.CancelButton = Me.Cancel_Button
        Me.ClientSize = New System.Drawing.Size(631, 128)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "MsgBoxBialog"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Programmplatz bereits belegt"
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Verschieben_Button As System.Windows.Forms.Button
    Friend WithEvents Cancel_Button As System.Windows.Forms.Button
    Friend WithEvents Tauschen_Button As System.Windows.Forms.Button
    Friend WithEvents Gruppieren_Button As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
End Class
