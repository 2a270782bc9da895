<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmDesenfumageMecanique
    Inherits System.Windows.Forms.Form

    'Form remplace la méthode Dispose pour nettoyer la liste des composants.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Requise par le Concepteur Windows Form
    Private components As System.ComponentModel.IContainer

    'REMARQUE : la procédure suivante est requise par le Concepteur Windows Form
    'Elle peut être modifiée à l'aide du Concepteur Windows Form.  
    'Ne la modifiez pas à l'aide de l'éditeur de code.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmDesenfumageMecanique))
        Me.Text1 = New System.Windows.Forms.TextBox()
        Me.TextLong = New System.Windows.Forms.TextBox()
        Me.TextH = New System.Windows.Forms.TextBox()
        Me.Textlarg = New System.Windows.Forms.TextBox()
        Me.TextNom = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.BtnCalcul = New System.Windows.Forms.Button()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.SuspendLayout()
        '
        'Text1
        '
        Me.Text1.Location = New System.Drawing.Point(251, 34)
        Me.Text1.Multiline = True
        Me.Text1.Name = "Text1"
        Me.Text1.ReadOnly = True
        Me.Text1.Size = New System.Drawing.Size(217, 165)
        Me.Text1.TabIndex = 51
        '
        'TextLong
        '
        Me.TextLong.Location = New System.Drawing.Point(149, 117)
        Me.TextLong.Name = "TextLong"
        Me.TextLong.Size = New System.Drawing.Size(59, 20)
        Me.TextLong.TabIndex = 45
        '
        'TextH
        '
        Me.TextH.Location = New System.Drawing.Point(149, 62)
        Me.TextH.Name = "TextH"
        Me.TextH.Size = New System.Drawing.Size(59, 20)
        Me.TextH.TabIndex = 43
        '
        'Textlarg
        '
        Me.Textlarg.Location = New System.Drawing.Point(149, 91)
        Me.Textlarg.Name = "Textlarg"
        Me.Textlarg.Size = New System.Drawing.Size(59, 20)
        Me.Textlarg.TabIndex = 44
        '
        'TextNom
        '
        Me.TextNom.Location = New System.Drawing.Point(102, 15)
        Me.TextNom.Name = "TextNom"
        Me.TextNom.Size = New System.Drawing.Size(80, 20)
        Me.TextNom.TabIndex = 42
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(248, 18)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(106, 13)
        Me.Label7.TabIndex = 50
        Me.Label7.Text = "Résultats du calcul : "
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(12, 123)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(126, 13)
        Me.Label3.TabIndex = 49
        Me.Label3.Text = "Longueur du canton (m) :"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(12, 94)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(117, 13)
        Me.Label4.TabIndex = 48
        Me.Label4.Text = "Largeur du canton (m) :"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(12, 65)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(119, 13)
        Me.Label2.TabIndex = 47
        Me.Label2.Text = "Hauteur du canton (m) :"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(12, 18)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(75, 13)
        Me.Label1.TabIndex = 46
        Me.Label1.Text = "Nom du local :"
        '
        'BtnCalcul
        '
        Me.BtnCalcul.Location = New System.Drawing.Point(15, 166)
        Me.BtnCalcul.Name = "BtnCalcul"
        Me.BtnCalcul.Size = New System.Drawing.Size(136, 29)
        Me.BtnCalcul.TabIndex = 52
        Me.BtnCalcul.Text = "Lancer le calcul"
        Me.BtnCalcul.UseVisualStyleBackColor = True
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(12, 38)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(116, 13)
        Me.Label5.TabIndex = 53
        Me.Label5.Text = "Dimension du canton : "
        '
        'frmDesenfumageMecanique
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(493, 226)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.BtnCalcul)
        Me.Controls.Add(Me.Text1)
        Me.Controls.Add(Me.TextLong)
        Me.Controls.Add(Me.TextH)
        Me.Controls.Add(Me.Textlarg)
        Me.Controls.Add(Me.TextNom)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "frmDesenfumageMecanique"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Calcul de désenfumage mécanique des locaux"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Text1 As System.Windows.Forms.TextBox
    Friend WithEvents TextLong As System.Windows.Forms.TextBox
    Friend WithEvents TextH As System.Windows.Forms.TextBox
    Friend WithEvents Textlarg As System.Windows.Forms.TextBox
    Friend WithEvents TextNom As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents BtnCalcul As System.Windows.Forms.Button
    Friend WithEvents Label5 As System.Windows.Forms.Label
End Class
