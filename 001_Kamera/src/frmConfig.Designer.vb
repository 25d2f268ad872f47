<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmConfig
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmConfig))
        Me.CheckBoxMaxBSGröße = New System.Windows.Forms.CheckBox()
        Me.CheckBoxVordergrund = New System.Windows.Forms.CheckBox()
        Me.CheckBoxVerschiebbar = New System.Windows.Forms.CheckBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.TxtBackcolor = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.TxtX = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.TxtY = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.TxtBreite = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.TxtHöhe = New System.Windows.Forms.TextBox()
        Me.ButSpeichern = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'CheckBoxMaxBSGröße
        '
        Me.CheckBoxMaxBSGröße.AutoSize = True
        Me.CheckBoxMaxBSGröße.Location = New System.Drawing.Point(20, 20)
        Me.CheckBoxMaxBSGröße.Name = "CheckBoxMaxBSGröße"
        Me.CheckBoxMaxBSGröße.TabIndex = 0
        Me.CheckBoxMaxBSGröße.Text = "Maximale Bildschirmgröße"
        Me.CheckBoxMaxBSGröße.UseVisualStyleBackColor = True
        '
        'CheckBoxVordergrund
        '
        Me.CheckBoxVordergrund.AutoSize = True
        Me.CheckBoxVordergrund.Location = New System.Drawing.Point(20, 50)
        Me.CheckBoxVordergrund.Name = "CheckBoxVordergrund"
        Me.CheckBoxVordergrund.TabIndex = 1
        Me.CheckBoxVordergrund.Text = "Vordergrund"
        Me.CheckBoxVordergrund.UseVisualStyleBackColor = True
        '
        'CheckBoxVerschiebbar
        '
        Me.CheckBoxVerschiebbar.AutoSize = True
        Me.CheckBoxVerschiebbar.Location = New System.Drawing.Point(20, 80)
        Me.CheckBoxVerschiebbar.Name = "CheckBoxVerschiebbar"
        Me.CheckBoxVerschiebbar.TabIndex = 2
        Me.CheckBoxVerschiebbar.Text = "Verschiebbar"
        Me.CheckBoxVerschiebbar.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(20, 113)
        Me.Label1.Name = "Label1"
        Me.Label1.Text = "Hintergrundfarbe"
        '
        'TxtBackcolor
        '
        Me.TxtBackcolor.Location = New System.Drawing.Point(200, 110)
        Me.TxtBackcolor.Name = "TxtBackcolor"
        Me.TxtBackcolor.Size = New System.Drawing.Size(160, 20)
        Me.TxtBackcolor.TabIndex = 3
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(20, 143)
        Me.Label2.Name = "Label2"
        Me.Label2.Text = "X"
        '
        'TxtX
        '
        Me.TxtX.Location = New System.Drawing.Point(200, 140)
        Me.TxtX.Name = "TxtX"
        Me.TxtX.Size = New System.Drawing.Size(160, 20)
        Me.TxtX.TabIndex = 4
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(20, 173)
        Me.Label3.Name = "Label3"
        Me.Label3.Text = "Y"
        '
        'TxtY
        '
        Me.TxtY.Location = New System.Drawing.Point(200, 170)
        Me.TxtY.Name = "TxtY"
        Me.TxtY.Size = New System.Drawing.Size(160, 20)
        Me.TxtY.TabIndex = 5
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(20, 203)
        Me.Label4.Name = "Label4"
        Me.Label4.Text = "Breite"
        '
        'TxtBreite
        '
        Me.TxtBreite.Location = New System.Drawing.Point(200, 200)
        Me.TxtBreite.Name = "TxtBreite"
        Me.TxtBreite.Size = New System.Drawing.Size(160, 20)
        Me.TxtBreite.TabIndex = 6
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(20, 233)
        Me.Label5.Name = "Label5"
        Me.Label5.Text = "Höhe"
        '
        'TxtHöhe
        '
        Me.TxtHöhe.Location = New System.Drawing.Point(200, 230)
        Me.TxtHöhe.Name = "TxtHöhe"
        Me.TxtHöhe.Size = New System.Drawing.Size(160, 20)
        Me.TxtHöhe.TabIndex = 7
        '
        'ButSpeichern
        '
        Me.ButSpeichern.BackColor = System.Drawing.Color.DeepSkyBlue
        Me.ButSpeichern.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ButSpeichern.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButSpeichern.Location = New System.Drawing.Point(20, 260)
        Me.ButSpeichern.Name = "ButSpeichern"
        Me.ButSpeichern.Size = New System.Drawing.Size(340, 30)
        Me.ButSpeichern.TabIndex = 8
        Me.ButSpeichern.Text = "Übernehmen"
        Me.ButSpeichern.UseVisualStyleBackColor = False
        '
        'frmConfig
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(384, 311)
        Me.Controls.Add(Me.CheckBoxMaxBSGröße)
        Me.Controls.Add(Me.CheckBoxVordergrund)
        Me.Controls.Add(Me.CheckBoxVerschiebbar)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.TxtBackcolor)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.TxtX)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.TxtY)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.TxtBreite)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.TxtHöhe)
        Me.Controls.Add(Me.ButSpeichern)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmConfig"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Programmeinstellungen"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents CheckBoxMaxBSGröße As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBoxVordergrund As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBoxVerschiebbar As System.Windows.Forms.CheckBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents TxtBackcolor As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents TxtX As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents TxtY As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents TxtBreite As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents TxtHöhe As System.Windows.Forms.TextBox
    Friend WithEvents ButSpeichern As System.Windows.Forms.Button
End Class
