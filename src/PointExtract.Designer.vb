<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class PointExtract
    Inherits System.Windows.Forms.Form

    'Form esegue l'override del metodo Dispose per pulire l'elenco dei componenti.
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

    'Richiesto da Progettazione Windows Form
    Private components As System.ComponentModel.IContainer

    'NOTA: la procedura che segue è richiesta da Progettazione Windows Form
    'Può essere modificata in Progettazione Windows Form.  
    'Non modificarla nell'editor del codice.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(PointExtract))
        Me.TextBoxLettura = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.TextBoxScrittura = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.ShapeContainer1 = New Microsoft.VisualBasic.PowerPacks.ShapeContainer()
        Me.LineShape1 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.BtnElabora = New System.Windows.Forms.Button()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.TextBoxLayer = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.TextBoxVett = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.BtnHelp = New System.Windows.Forms.Button()
        Me.TextBox1 = New System.Windows.Forms.TextBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.SuspendLayout()
        '
        'TextBoxLettura
        '
        Me.TextBoxLettura.Location = New System.Drawing.Point(182, 225)
        Me.TextBoxLettura.Name = "TextBoxLettura"
        Me.TextBoxLettura.Size = New System.Drawing.Size(293, 22)
        Me.TextBoxLettura.TabIndex = 1
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(51, 225)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(115, 17)
        Me.Label1.TabIndex = 2
        Me.Label1.Text = "File Lettura (dxf):"
        '
        'TextBoxScrittura
        '
        Me.TextBoxScrittura.Location = New System.Drawing.Point(182, 253)
        Me.TextBoxScrittura.Name = "TextBoxScrittura"
        Me.TextBoxScrittura.Size = New System.Drawing.Size(293, 22)
        Me.TextBoxScrittura.TabIndex = 1
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(51, 253)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(127, 17)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "File Scrittura (xlsx):"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(46, 420)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(179, 17)
        Me.Label3.TabIndex = 2
        Me.Label3.Text = "Coordinate del punto X,Y,Z"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(128, 502)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(266, 17)
        Me.Label5.TabIndex = 2
        Me.Label5.Text = "Tutti i diritti riservati - Mario Rossi - 2023"
        '
        'ShapeContainer1
        '
        Me.ShapeContainer1.Location = New System.Drawing.Point(0, 0)
        Me.ShapeContainer1.Margin = New System.Windows.Forms.Padding(0)
        Me.ShapeContainer1.Name = "ShapeContainer1"
        Me.ShapeContainer1.Shapes.AddRange(New Microsoft.VisualBasic.PowerPacks.Shape() {Me.LineShape1})
        Me.ShapeContainer1.Size = New System.Drawing.Size(536, 546)
        Me.ShapeContainer1.TabIndex = 3
        Me.ShapeContainer1.TabStop = False
        '
        'LineShape1
        '
        Me.LineShape1.Name = "LineShape1"
        Me.LineShape1.X1 = 1
        Me.LineShape1.X2 = 468
        Me.LineShape1.Y1 = 396
        Me.LineShape1.Y2 = 396
        '
        'BtnElabora
        '
        Me.BtnElabora.BackColor = System.Drawing.Color.Cornsilk
        Me.BtnElabora.BackgroundImage = My.Resources.Resources.Rokey_The_Last_Order_Candy_Desktop_128
        Me.BtnElabora.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.BtnElabora.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.BtnElabora.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.BtnElabora.Location = New System.Drawing.Point(357, 12)
        Me.BtnElabora.Name = "BtnElabora"
        Me.BtnElabora.Size = New System.Drawing.Size(118, 170)
        Me.BtnElabora.TabIndex = 0
        Me.BtnElabora.Text = "Elaborazione"
        Me.BtnElabora.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.BtnElabora.UseVisualStyleBackColor = False
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 22.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.SystemColors.Highlight
        Me.Label6.Location = New System.Drawing.Point(49, 122)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(280, 46)
        Me.Label6.TabIndex = 2
        Me.Label6.Text = "Estrazione Dati"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(51, 281)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(48, 17)
        Me.Label4.TabIndex = 5
        Me.Label4.Text = "Layer:"
        '
        'TextBoxLayer
        '
        Me.TextBoxLayer.Location = New System.Drawing.Point(182, 281)
        Me.TextBoxLayer.Name = "TextBoxLayer"
        Me.TextBoxLayer.Size = New System.Drawing.Size(293, 22)
        Me.TextBoxLayer.TabIndex = 4
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(46, 448)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(399, 17)
        Me.Label7.TabIndex = 6
        Me.Label7.Text = "Coordinate del punto di inserimento del testo e nome del testo"
        '
        'TextBoxVett
        '
        Me.TextBoxVett.Location = New System.Drawing.Point(182, 309)
        Me.TextBoxVett.Name = "TextBoxVett"
        Me.TextBoxVett.Size = New System.Drawing.Size(293, 22)
        Me.TextBoxVett.TabIndex = 4
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(51, 309)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(124, 17)
        Me.Label8.TabIndex = 5
        Me.Label8.Text = "Tipo vettore (P/T):"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.ForeColor = System.Drawing.Color.Red
        Me.Label9.Location = New System.Drawing.Point(51, 188)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(380, 18)
        Me.Label9.TabIndex = 7
        Me.Label9.Text = "Dopo aver inserito i dati richiesti clicca su ""Elaborazione"""
        '
        'BtnHelp
        '
        Me.BtnHelp.BackColor = System.Drawing.Color.White
        Me.BtnHelp.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.BtnHelp.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.BtnHelp.Image = CType(resources.GetObject("BtnHelp.Image"), System.Drawing.Image)
        Me.BtnHelp.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.BtnHelp.Location = New System.Drawing.Point(327, 366)
        Me.BtnHelp.Name = "BtnHelp"
        Me.BtnHelp.Size = New System.Drawing.Size(118, 74)
        Me.BtnHelp.TabIndex = 8
        Me.BtnHelp.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.BtnHelp.UseVisualStyleBackColor = False
        '
        'TextBox1
        '
        Me.TextBox1.Location = New System.Drawing.Point(3, 3)
        Me.TextBox1.Multiline = True
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Size = New System.Drawing.Size(338, 107)
        Me.TextBox1.TabIndex = 9
        Me.TextBox1.Text = resources.GetString("TextBox1.Text")
        Me.TextBox1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(158, 521)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(199, 17)
        Me.Label10.TabIndex = 10
        Me.Label10.Text = "mario.rossi@studio.example"
        '
        'PointExtract
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.ClientSize = New System.Drawing.Size(536, 546)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.TextBox1)
        Me.Controls.Add(Me.BtnHelp)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.TextBoxVett)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.TextBoxLayer)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.TextBoxScrittura)
        Me.Controls.Add(Me.TextBoxLettura)
        Me.Controls.Add(Me.BtnElabora)
        Me.Controls.Add(Me.ShapeContainer1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "PointExtract"
        Me.Text = "PointExtract"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents BtnElabora As Button
    Friend WithEvents TextBoxLettura As TextBox
    Friend WithEvents Label1 As Label
    Friend WithEvents TextBoxScrittura As TextBox
    Friend WithEvents Label2 As Label
    Friend WithEvents Label3 As Label
    Friend WithEvents Label5 As Label
    Friend WithEvents ShapeContainer1 As Microsoft.VisualBasic.PowerPacks.ShapeContainer
    Friend WithEvents LineShape1 As Microsoft.VisualBasic.PowerPacks.LineShape
    Friend WithEvents Label6 As Label
    Friend WithEvents Label4 As Label
    Friend WithEvents TextBoxLayer As TextBox
    Friend WithEvents Label7 As Label
    Friend WithEvents TextBoxVett As TextBox
    Friend WithEvents Label8 As Label
    Friend WithEvents Label9 As Label
    Friend WithEvents BtnHelp As Button
    Friend WithEvents TextBox1 As TextBox
    Friend WithEvents Label10 As Label
End Class
