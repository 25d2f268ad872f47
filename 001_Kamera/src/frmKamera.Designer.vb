<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmKamera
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
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmKamera))
        Me.MS = New System.Windows.Forms.MenuStrip()
        Me.Beenden = New System.Windows.Forms.ToolStripMenuItem()
        Me.Daten = New System.Windows.Forms.ToolStripMenuItem()
        Me.Einstellungen = New System.Windows.Forms.ToolStripMenuItem()
        Me.Spracheitem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Deutsch = New System.Windows.Forms.ToolStripMenuItem()
        Me.Englisch = New System.Windows.Forms.ToolStripMenuItem()
        Me.Französisch = New System.Windows.Forms.ToolStripMenuItem()
        Me.Parameter = New System.Windows.Forms.ToolStripMenuItem()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.MS.SuspendLayout()
        Me.SuspendLayout()
        '
        'MS
        '
        Me.MS.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Beenden, Me.Daten, Me.Einstellungen, Me.Spracheitem, Me.Parameter})
        Me.MS.Location = New System.Drawing.Point(0, 0)
        Me.MS.Name = "MS"
        Me.MS.Size = New System.Drawing.Size(1085, 32)
        Me.MS.TabIndex = 0
        Me.MS.Text = "MenuStrip1"
        '
        'Beenden
        '
        Me.Beenden.BackColor = System.Drawing.Color.LightSkyBlue
        Me.Beenden.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Beenden.Margin = New System.Windows.Forms.Padding(3)
        Me.Beenden.Name = "Beenden"
        Me.Beenden.Size = New System.Drawing.Size(84, 22)
        Me.Beenden.Text = "Beenden"
        '
        'Daten
        '
        Me.Daten.BackColor = System.Drawing.Color.LightSkyBlue
        Me.Daten.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Daten.Margin = New System.Windows.Forms.Padding(3)
        Me.Daten.Name = "Daten"
        Me.Daten.Size = New System.Drawing.Size(178, 22)
        Me.Daten.Text = "Kameraeinstellungen"
        '
        'Einstellungen
        '
        Me.Einstellungen.BackColor = System.Drawing.Color.LightSkyBlue
        Me.Einstellungen.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Einstellungen.Margin = New System.Windows.Forms.Padding(3)
        Me.Einstellungen.Name = "Einstellungen"
        Me.Einstellungen.Size = New System.Drawing.Size(198, 22)
        Me.Einstellungen.Text = "Programmeinstellungen"
        '
        'Spracheitem
        '
        Me.Spracheitem.BackColor = System.Drawing.Color.LightSkyBlue
        Me.Spracheitem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Deutsch, Me.Englisch, Me.Französisch})
        Me.Spracheitem.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Spracheitem.Margin = New System.Windows.Forms.Padding(3)
        Me.Spracheitem.Name = "Spracheitem"
        Me.Spracheitem.Size = New System.Drawing.Size(81, 22)
        Me.Spracheitem.Text = "Sprache"
        '
        'Deutsch
        '
        Me.Deutsch.BackColor = System.Drawing.Color.LightSkyBlue
        Me.Deutsch.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Deutsch.Margin = New System.Windows.Forms.Padding(3)
        Me.Deutsch.Name = "Deutsch"
        Me.Deutsch.Size = New System.Drawing.Size(165, 22)
        Me.Deutsch.Text = "Deutsch"
        '
        'Englisch
        '
        Me.Englisch.BackColor = System.Drawing.Color.LightSkyBlue
        Me.Englisch.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Englisch.Margin = New System.Windows.Forms.Padding(3)
        Me.Englisch.Name = "Englisch"
        Me.Englisch.Size = New System.Drawing.Size(165, 22)
        Me.Englisch.Text = "Englisch"
        '
        'Französisch
        '
        Me.Französisch.BackColor = System.Drawing.Color.LightSkyBlue
        Me.Französisch.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Französisch.Margin = New System.Windows.Forms.Padding(3)
        Me.Französisch.Name = "Französisch"
        Me.Französisch.Size = New System.Drawing.Size(165, 22)
        Me.Französisch.Text = "Französisch"
        '
        'Parameter
        '
        Me.Parameter.BackColor = System.Drawing.Color.LightSkyBlue
        Me.Parameter.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Parameter.Margin = New System.Windows.Forms.Padding(3)
        Me.Parameter.Name = "Parameter"
        Me.Parameter.Size = New System.Drawing.Size(99, 22)
        Me.Parameter.Text = "Parameter"
        '
        'Timer1
        '
        Me.Timer1.Interval = 1000
        '
        'frmKamera
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Gainsboro
        Me.ClientSize = New System.Drawing.Size(1085, 734)
        Me.Controls.Add(Me.MS)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MainMenuStrip = Me.MS
        Me.Name = "frmKamera"
        Me.Text = "Kamera"
        Me.MS.ResumeLayout(False)
        Me.MS.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents MS As System.Windows.Forms.MenuStrip
    Friend WithEvents Beenden As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Daten As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Einstellungen As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents Spracheitem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Deutsch As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Englisch As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Französisch As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Parameter As System.Windows.Forms.ToolStripMenuItem

End Class
