<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmDesenfumage
    Inherits System.Windows.Forms.Form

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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmDesenfumage))
        Me.TextS = New System.Windows.Forms.TextBox()
        Me.TextHr = New System.Windows.Forms.TextBox()
        Me.TextHl = New System.Windows.Forms.TextBox()
        Me.TextNom = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.Rbtn3 = New System.Windows.Forms.RadioButton()
        Me.Rbtn2 = New System.Windows.Forms.RadioButton()
        Me.Rbtn1 = New System.Windows.Forms.RadioButton()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.RbtnR2 = New System.Windows.Forms.RadioButton()
        Me.RbtnR1 = New System.Windows.Forms.RadioButton()
        Me.Text1 = New System.Windows.Forms.TextBox()
        Me.BtnCalcul = New System.Windows.Forms.Button()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.TextK = New System.Windows.Forms.TextBox()
        Me.RbtnExu08 = New System.Windows.Forms.RadioButton()
        Me.RbtnExu03 = New System.Windows.Forms.RadioButton()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.SuspendLayout()
        '
        'TextS
        '
        Me.TextS.Location = New System.Drawing.Point(205, 104)
        Me.TextS.Name = "TextS"
        Me.TextS.Size = New System.Drawing.Size(56, 20)
        Me.TextS.TabIndex = 4
        '
        'TextHr
        '
        Me.TextHr.Location = New System.Drawing.Point(205, 49)
        Me.TextHr.Name = "TextHr"
        Me.TextHr.Size = New System.Drawing.Size(56, 20)
        Me.TextHr.TabIndex = 2
        '
        'TextHl
        '
        Me.TextHl.Location = New System.Drawing.Point(205, 78)
        Me.TextHl.Name = "TextHl"
        Me.TextHl.Size = New System.Drawing.Size(56, 20)
        Me.TextHl.TabIndex = 3
        '
        'TextNom
        '
        Me.TextNom.Location = New System.Drawing.Point(113, 15)
        Me.TextNom.Name = "TextNom"
        Me.TextNom.Size = New System.Drawing.Size(148, 20)
        Me.TextNom.TabIndex = 1
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(376, 9)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(106, 13)
        Me.Label7.TabIndex = 22
        Me.Label7.Text = "Résultats du calcul : "
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(23, 110)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(131, 13)
        Me.Label3.TabIndex = 19
        Me.Label3.Text = "Superficie du canton (m2) "
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(23, 81)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(134, 13)
        Me.Label4.TabIndex = 18
        Me.Label4.Text = "Hauteur libre de fumée (m) "
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(23, 52)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(131, 13)
        Me.Label2.TabIndex = 16
        Me.Label2.Text = "Hauteur de référence (m) :"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(23, 18)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(75, 13)
        Me.Label1.TabIndex = 14
        Me.Label1.Text = "Nom du local :"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.Rbtn3)
        Me.GroupBox1.Controls.Add(Me.Rbtn2)
        Me.GroupBox1.Controls.Add(Me.Rbtn1)
        Me.GroupBox1.Location = New System.Drawing.Point(23, 130)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(230, 43)
        Me.GroupBox1.TabIndex = 34
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Classe du local :"
        '
        'Rbtn3
        '
        Me.Rbtn3.AutoSize = True
        Me.Rbtn3.Location = New System.Drawing.Point(154, 19)
        Me.Rbtn3.Name = "Rbtn3"
        Me.Rbtn3.Size = New System.Drawing.Size(65, 17)
        Me.Rbtn3.TabIndex = 7
        Me.Rbtn3.Text = "Classe 3"
        Me.Rbtn3.UseVisualStyleBackColor = True
        '
        'Rbtn2
        '
        Me.Rbtn2.AutoSize = True
        Me.Rbtn2.Location = New System.Drawing.Point(77, 20)
        Me.Rbtn2.Name = "Rbtn2"
        Me.Rbtn2.Size = New System.Drawing.Size(65, 17)
        Me.Rbtn2.TabIndex = 6
        Me.Rbtn2.Text = "Classe 2"
        Me.Rbtn2.UseVisualStyleBackColor = True
        '
        'Rbtn1
        '
        Me.Rbtn1.AutoSize = True
        Me.Rbtn1.Checked = True
        Me.Rbtn1.Location = New System.Drawing.Point(6, 20)
        Me.Rbtn1.Name = "Rbtn1"
        Me.Rbtn1.Size = New System.Drawing.Size(65, 17)
        Me.Rbtn1.TabIndex = 5
        Me.Rbtn1.TabStop = True
        Me.Rbtn1.Text = "Classe 1"
        Me.Rbtn1.UseVisualStyleBackColor = True
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.RbtnR2)
        Me.GroupBox2.Controls.Add(Me.RbtnR1)
        Me.GroupBox2.Location = New System.Drawing.Point(23, 186)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(333, 67)
        Me.GroupBox2.TabIndex = 40
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Règle de calcul :"
        '
        'RbtnR2
        '
        Me.RbtnR2.AutoSize = True
        Me.RbtnR2.Location = New System.Drawing.Point(6, 43)
        Me.RbtnR2.Name = "RbtnR2"
        Me.RbtnR2.Size = New System.Drawing.Size(265, 17)
        Me.RbtnR2.TabIndex = 9
        Me.RbtnR2.Text = "Règle des locaux de surface supérieure à 1000 m2"
        Me.RbtnR2.UseVisualStyleBackColor = True
        '
        'RbtnR1
        '
        Me.RbtnR1.AutoSize = True
        Me.RbtnR1.Checked = True
        Me.RbtnR1.Location = New System.Drawing.Point(6, 20)
        Me.RbtnR1.Name = "RbtnR1"
        Me.RbtnR1.Size = New System.Drawing.Size(303, 17)
        Me.RbtnR1.TabIndex = 8
        Me.RbtnR1.TabStop = True
        Me.RbtnR1.Text = "Règle des locaux de surface inférieure ou égale à 1000 m2"
        Me.RbtnR1.UseVisualStyleBackColor = True
        '
        'Text1
        '
        Me.Text1.Location = New System.Drawing.Point(379, 32)
        Me.Text1.Multiline = True
        Me.Text1.Name = "Text1"
        Me.Text1.ReadOnly = True
        Me.Text1.Size = New System.Drawing.Size(285, 269)
        Me.Text1.TabIndex = 41
        '
        'BtnCalcul
        '
        Me.BtnCalcul.Location = New System.Drawing.Point(436, 323)
        Me.BtnCalcul.Name = "BtnCalcul"
        Me.BtnCalcul.Size = New System.Drawing.Size(136, 29)
        Me.BtnCalcul.TabIndex = 10
        Me.BtnCalcul.Text = "Lancer le calcul"
        Me.BtnCalcul.UseVisualStyleBackColor = True
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.TextK)
        Me.GroupBox3.Controls.Add(Me.RbtnExu08)
        Me.GroupBox3.Controls.Add(Me.RbtnExu03)
        Me.GroupBox3.Location = New System.Drawing.Point(23, 259)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(333, 67)
        Me.GroupBox3.TabIndex = 42
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Exutoires :"
        '
        'TextK
        '
        Me.TextK.Location = New System.Drawing.Point(182, 42)
        Me.TextK.Name = "TextK"
        Me.TextK.Size = New System.Drawing.Size(48, 20)
        Me.TextK.TabIndex = 10
        '
        'RbtnExu08
        '
        Me.RbtnExu08.AutoSize = True
        Me.RbtnExu08.Location = New System.Drawing.Point(6, 43)
        Me.RbtnExu08.Name = "RbtnExu08"
        Me.RbtnExu08.Size = New System.Drawing.Size(175, 17)
        Me.RbtnExu08.TabIndex = 9
        Me.RbtnExu08.Text = "Exutoires avec PV d'essai - K = "
        Me.RbtnExu08.UseVisualStyleBackColor = True
        '
        'RbtnExu03
        '
        Me.RbtnExu03.AutoSize = True
        Me.RbtnExu03.Checked = True
        Me.RbtnExu03.Location = New System.Drawing.Point(6, 20)
        Me.RbtnExu03.Name = "RbtnExu03"
        Me.RbtnExu03.Size = New System.Drawing.Size(188, 17)
        Me.RbtnExu03.TabIndex = 8
        Me.RbtnExu03.TabStop = True
        Me.RbtnExu03.Text = "Exutoires sans PV d'essai - K = 0,3"
        Me.RbtnExu03.UseVisualStyleBackColor = True
        '
        'frmDesenfumage
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(684, 364)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.BtnCalcul)
        Me.Controls.Add(Me.Text1)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.TextS)
        Me.Controls.Add(Me.TextHr)
        Me.Controls.Add(Me.TextHl)
        Me.Controls.Add(Me.TextNom)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "frmDesenfumage"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Calcul de désenfumage naturel des locaux"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents TextS As System.Windows.Forms.TextBox
    Friend WithEvents TextHr As System.Windows.Forms.TextBox
    Friend WithEvents TextHl As System.Windows.Forms.TextBox
    Friend WithEvents TextNom As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Rbtn1 As System.Windows.Forms.RadioButton
    Friend WithEvents Rbtn3 As System.Windows.Forms.RadioButton
    Friend WithEvents Rbtn2 As System.Windows.Forms.RadioButton
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents RbtnR2 As System.Windows.Forms.RadioButton
    Friend WithEvents RbtnR1 As System.Windows.Forms.RadioButton
    Friend WithEvents Text1 As System.Windows.Forms.TextBox
    Friend WithEvents BtnCalcul As System.Windows.Forms.Button
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents RbtnExu08 As System.Windows.Forms.RadioButton
    Friend WithEvents RbtnExu03 As System.Windows.Forms.RadioButton
    Friend WithEvents TextK As System.Windows.Forms.TextBox
End Class
