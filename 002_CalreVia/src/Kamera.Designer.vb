<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Kamera
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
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
        Me.TLP = New System.Windows.Forms.TableLayoutPanel()
        Me.LblBez = New System.Windows.Forms.Label()
        Me.LblHardcopy = New System.Windows.Forms.Label()
        Me.ContextMenuStrip1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.Tauschen = New System.Windows.Forms.ToolStripMenuItem()
        Me.TLP.SuspendLayout()
        Me.ContextMenuStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'TLP
        '
        Me.TLP.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.TLP.ColumnCount = 2
        Me.TLP.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 20.0!))
        Me.TLP.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 80.0!))
        Me.TLP.Controls.Add(Me.LblBez, 1, 0)
        Me.TLP.Controls.Add(Me.LblHardcopy, 0, 0)
        Me.TLP.Location = New System.Drawing.Point(0, 0)
        Me.TLP.Margin = New System.Windows.Forms.Padding(0)
        Me.TLP.Name = "TLP"
        Me.TLP.RowCount = 2
        Me.TLP.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 5.0!))
        Me.TLP.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 95.0!))
        Me.TLP.Size = New System.Drawing.Size(400, 330)
        Me.TLP.TabIndex = 1
        '
        'LblBez
        '
        Me.LblBez.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.LblBez.AutoSize = True
        Me.LblBez.BackColor = System.Drawing.Color.Silver
        Me.LblBez.Location = New System.Drawing.Point(82, 2)
        Me.LblBez.Margin = New System.Windows.Forms.Padding(2, 2, 2, 0)
        Me.LblBez.Name = "LblBez"
        Me.LblBez.Size = New System.Drawing.Size(316, 14)
        Me.LblBez.TabIndex = 0
        Me.LblBez.Text = "Label1"
        Me.LblBez.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LblHardcopy
        '
        Me.LblHardcopy.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.LblHardcopy.AutoSize = True
        Me.LblHardcopy.BackColor = System.Drawing.Color.Silver
        Me.LblHardcopy.Location = New System.Drawing.Point(2, 2)
        Me.LblHardcopy.Margin = New System.Windows.Forms.Padding(2, 2, 0, 0)
        Me.LblHardcopy.Name = "LblHardcopy"
        Me.LblHardcopy.Size = New System.Drawing.Size(78, 14)
        Me.LblHardcopy.TabIndex = 1
        Me.LblHardcopy.Text = "Label1"
        Me.LblHardcopy.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'ContextMenuStrip1
        '
        Me.ContextMenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Tauschen})
        Me.ContextMenuStrip1.Name = "ContextMenuStrip1"
        Me.ContextMenuStrip1.Size = New System.Drawing.Size(143, 28)
        '
        'Tauschen
        '
        Me.Tauschen.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.Tauschen.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Tauschen.Name = "Tauschen"
        Me.Tauschen.Size = New System.Drawing.Size(142, 24)
        Me.Tauschen.Text = "Tauschen"
        '
        'Kamera
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.TLP)
        Me.Name = "Kamera"
        Me.Size = New System.Drawing.Size(400, 330)
        Me.TLP.ResumeLayout(False)
        Me.TLP.PerformLayout()
        Me.ContextMenuStrip1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents TLP As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents LblBez As System.Windows.Forms.Label
    Friend WithEvents ContextMenuStrip1 As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents Tauschen As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents LblHardcopy As System.Windows.Forms.Label
End Class
