<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Calcu
    Inherits System.Windows.Forms.Form

    'Form remplace la méthode Dispose pour nettoyer la liste des composants.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If fermePourVrai Then
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
            MyBase.Dispose(disposing)
        End If
    End Sub

    'Requise par le Concepteur Windows Form
    Private components As System.ComponentModel.IContainer

    'REMARQUE : la procédure suivante est requise par le Concepteur Windows Form
    'Elle peut être modifiée à l'aide du Concepteur Windows Form.  
    'Ne la modifiez pas à l'aide de l'éditeur de code.
    Friend WithEvents GroupCalcu As Infragistics.Win.Misc.UltraGroupBox
    Friend WithEvents UltraCalculator1 As Infragistics.Win.UltraWinEditors.UltraWinCalc.UltraCalculator
    Friend WithEvents CalcuImages As System.Windows.Forms.ImageList
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance2 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance4 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraCalculatorButton109 As Infragistics.Win.UltraWinEditors.UltraWinCalc.CalculatorButton = New Infragistics.Win.UltraWinEditors.UltraWinCalc.CalculatorButton(15)
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Calcu))
        Me.GroupCalcu = New Infragistics.Win.Misc.UltraGroupBox()
        Me.UltraCalculator1 = New Infragistics.Win.UltraWinEditors.UltraWinCalc.UltraCalculator()
        Me.CalcuImages = New System.Windows.Forms.ImageList(Me.components)
        CType(Me.GroupCalcu, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupCalcu.SuspendLayout()
        CType(Me.UltraCalculator1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'GroupCalcu
        '
        Appearance1.BackColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.GroupCalcu.Appearance = Appearance1
        Me.GroupCalcu.BackColorInternal = System.Drawing.Color.White
        Me.GroupCalcu.BorderStyle = CType(4, Infragistics.Win.Misc.GroupBoxBorderStyle)
        Appearance2.BackColor = System.Drawing.Color.White
        Appearance2.BorderColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.GroupCalcu.ContentAreaAppearance = Appearance2
        Me.GroupCalcu.Controls.Add(Me.UltraCalculator1)
        Me.GroupCalcu.Location = New System.Drawing.Point(0, 0)
        Me.GroupCalcu.Name = "GroupCalcu"
        Me.GroupCalcu.Size = New System.Drawing.Size(296, 304)
        Me.GroupCalcu.TabIndex = 37
        '
        'UltraCalculator1
        '
        Appearance4.BackColor = System.Drawing.Color.White
        Me.UltraCalculator1.Appearance = Appearance4
        Me.UltraCalculator1.BackColor = System.Drawing.Color.White
        UltraCalculatorButton109.Key = "."
        UltraCalculatorButton109.KeyCodeAlternateValue = 190
        UltraCalculatorButton109.KeyCodeValue = 110
        UltraCalculatorButton109.Text = ","
        Me.UltraCalculator1.Buttons.AddRange(New Infragistics.Win.UltraWinEditors.UltraWinCalc.CalculatorButton() {UltraCalculatorButton109})
        Me.UltraCalculator1.Location = New System.Drawing.Point(8, 16)
        Me.UltraCalculator1.Name = "UltraCalculator1"
        Me.UltraCalculator1.Size = New System.Drawing.Size(280, 264)
        Me.UltraCalculator1.TabIndex = 0
        Me.UltraCalculator1.Text = "0."
        '
        'CalcuImages
        '
        Me.CalcuImages.ImageStream = CType(resources.GetObject("CalcuImages.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.CalcuImages.TransparentColor = System.Drawing.Color.Transparent
        Me.CalcuImages.Images.SetKeyName(0, "")
        Me.CalcuImages.Images.SetKeyName(1, "")
        '
        'Calcu
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(296, 296)
        Me.Controls.Add(Me.GroupCalcu)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Name = "Calcu"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "Calculatrice"
        Me.TopMost = True
        CType(Me.GroupCalcu, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupCalcu.ResumeLayout(False)
        CType(Me.UltraCalculator1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
End Class
