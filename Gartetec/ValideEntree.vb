' Turns text typed into Infragistics editors, grid cells and plain strings into numbers, using one
' shared pattern: strip unit suffixes, currency and percent marks and spaces, change any dot to a
' comma, check what is left with regular expressions, then convert with the fr-CA culture held in
' VarGlob.frLocaleGlob. Most routines take the text and the target value ByRef. On success they
' write the parsed number back and often reformat the displayed text. On failure they either leave
' the value alone or restore the text from it. Several routines show an error box themselves,
' while others only return False and leave the message to the caller. ValideAjustement and
' ValideAjustementBouton share a signed-adjustment convention, in which the displayed sign and the
' highlighted plus or minus button follow the sign of the stored value.
Imports System.Text.RegularExpressions
Imports Infragistics.Win
Imports Infragistics.Win.UltraWinGrid
Imports Infragistics.Win.Misc
Imports System.Globalization
Imports System.Drawing
Imports System.Threading

''' <summary>
''' Every member is Shared, so the class is used without an instance; UNITESLONG and UNITESSURFACE
''' are the suffixes that the formatters append and the parsers strip.
''' </summary>
Public Class ValideEntree
    Public Const UNITESLONG As String = " pi"
    ''' <summary>
    ''' The surface suffix starts with the same characters as UNITESLONG, which is why every parser
    ''' removes UNITESSURFACE first; removing " pi" first would leave the trailing character behind,
    ''' and the digit check would then reject the text.
    ''' </summary>
    Public Const UNITESSURFACE As String = " pi " & ChrW(178)

    ''' <summary>
    ''' Parses an adjustment shown as an optional sign, a magnitude and units, stores the signed
    ''' value in valeurBD, and redraws the control as "+ ", "- " or no sign, followed by the
    ''' magnitude in N2 and unites, while lighting the matching button. It returns False after
    ''' restoring the text from valeurBD, refocusing the control and showing an error when the
    ''' magnitude is not a plain decimal.
    ''' </summary>
    Public Shared Function ValideAjustement(ByRef controle As Infragistics.Win.UltraControlBase, ByRef valeurBD As Double, _
                                            ByRef boutonMoins As Infragistics.Win.Misc.UltraButton, _
                                            ByRef boutonPlus As Infragistics.Win.Misc.UltraButton, ByVal unites As String) As Boolean

        Dim TexteAff As String
        Dim signe As String
        Dim ApparenceActif As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim ApparenceInactif As Infragistics.Win.Appearance = New Infragistics.Win.Appearance

        'Apparence pour les Boutons plus, moins ou aucun actif
        ApparenceActif.BackColor = System.Drawing.SystemColors.ControlDarkDark
        ApparenceActif.BackColor2 = System.Drawing.SystemColors.ControlDark
        ApparenceActif.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        ApparenceActif.BorderColor = Color.Black
        ApparenceActif.ForeColor = System.Drawing.Color.White
        ApparenceActif.FontData.BoldAsString = "True"
        ApparenceActif.FontData.Name = "Courier New"
        ApparenceActif.FontData.SizeInPoints = 13

        'Apparence pour les Boutons plus, moins ou aucun inactif
        ApparenceInactif.BackColor = System.Drawing.SystemColors.Control
        ApparenceInactif.BackColor2 = System.Drawing.SystemColors.ControlLightLight
        ApparenceInactif.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        ApparenceInactif.BorderColor = System.Drawing.SystemColors.Control
        ApparenceInactif.FontData.BoldAsString = "True"
        ApparenceInactif.FontData.Name = "Courier New"
        ApparenceInactif.FontData.SizeInPoints = 13

        ' Plus is the default sign; any "+" typed is simply stripped below, so only a leading "-"
        ' changes the sign.
        signe = "+ "
        TexteAff = controle.Text
        TexteAff = TexteAff.Replace(UNITESSURFACE, "")
        TexteAff = TexteAff.Replace(UNITESLONG, "")
        ' The dot becomes a comma because the fr-CA culture used for conversion reads the comma as
        ' the decimal separator, so both "2.5" and "2,5" parse as 2.5; spaces and ChrW(160), the
        ' non-breaking space, are removed so that grouped numbers such as "1 250" parse as 1250.
        TexteAff = TexteAff.Replace(".", ",")
        TexteAff = TexteAff.Replace(" ", "")
        TexteAff = TexteAff.Replace(ChrW(160), "")
        TexteAff = TexteAff.Replace("$", "")
        TexteAff = TexteAff.Replace("+", "")

        ' Only one leading minus is consumed; a second one, as in "--3", stays in the text and
        ' fails the digit check below.
        If TexteAff.StartsWith("-") Then
            signe = "- "
            TexteAff = TexteAff.Substring(1) 'TexteAff commence maintenant par un chiffre
        End If

        ' Empty input, including text that held only a sign or units, counts as zero.
        If TexteAff = "" Then
            TexteAff = "0"
        End If

        ' Rejects anything other than digits and one comma, and also a lone comma; on rejection
        ' the displayed text is reset from the previous valeurBD, which stays unchanged.
        If Regex.IsMatch(TexteAff, "[^0-9,]") Or Regex.Matches(TexteAff, ",").Count > 1 Or TexteAff = "," Then
            controle.Text = valeurBD
            controle.Focus()
            MessageBox.Show("Ajustement invalide", "Erreur", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return False
        Else
            ' A zero magnitude drops the sign, so "-0" is shown without a sign and neither button
            ' ends up highlighted.
            If Convert.ToDouble(TexteAff, VarGlob.frLocaleGlob) = 0 Then
                signe = ""
            End If
            ' Example: "-12.5 pi" is stripped to "12,5" with sign "- ", so valeurBD becomes -12.5
            ' and the text becomes "- " plus 12.5 in N2 and the units; N2 uses the thread's
            ' current culture, giving "12,50" under French.
            valeurBD = Convert.ToDouble(TexteAff, VarGlob.frLocaleGlob)
            If signe = "- " Then
                valeurBD = -valeurBD
            End If
            TexteAff = TexteAff.Replace("-", "")
            controle.Text = signe & Convert.ToDouble(TexteAff, VarGlob.frLocaleGlob).ToString("N2") & unites

            ' Both buttons are reset to inactive first, so that exactly one of them ends up
            ' highlighted, or none for zero.
            boutonMoins.Appearance = ApparenceInactif
            boutonPlus.Appearance = ApparenceInactif

            If signe = "+ " Then
                boutonPlus.Appearance = ApparenceActif
            ElseIf signe = "- " Then
                boutonMoins.Appearance = ApparenceActif
            End If

            Return True
        End If

    End Function

    ''' <summary>
    ''' Toggles the sign of an adjustment already formatted by ValideAjustement: it negates
    ''' valeurBD, then swaps the sign character in the displayed text and the button highlight to
    ''' match, which relies on the text and value agreeing before the call.
    ''' </summary>
    Public Shared Sub ValideAjustementBouton(ByRef controle As Infragistics.Win.UltraControlBase, ByRef valeurBD As Double, _
                                            ByRef boutonMoins As Infragistics.Win.Misc.UltraButton, _
                                            ByRef boutonPlus As Infragistics.Win.Misc.UltraButton, ByVal unites As String)

        Dim ApparenceActif As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim ApparenceInactif As Infragistics.Win.Appearance = New Infragistics.Win.Appearance

        'Apparence pour les Boutons plus, moins ou aucun actif
        ApparenceActif.BackColor = System.Drawing.SystemColors.ControlDarkDark
        ApparenceActif.BackColor2 = System.Drawing.SystemColors.ControlDark
        ApparenceActif.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        ApparenceActif.BorderColor = Color.Black
        ApparenceActif.ForeColor = System.Drawing.Color.White
        ApparenceActif.FontData.BoldAsString = "True"
        ApparenceActif.FontData.Name = "Courier New"
        ApparenceActif.FontData.SizeInPoints = 13
        ApparenceActif.AlphaLevel = 254

        'Apparence pour les Boutons plus, moins ou aucun inactif
        ApparenceInactif.BackColor = System.Drawing.SystemColors.Control
        ApparenceInactif.BackColor2 = System.Drawing.SystemColors.ControlLightLight
        ApparenceInactif.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        ApparenceInactif.BorderColor = System.Drawing.SystemColors.Control
        ApparenceInactif.FontData.BoldAsString = "True"
        ApparenceInactif.FontData.Name = "Courier New"
        ApparenceInactif.FontData.SizeInPoints = 13
        ApparenceInactif.AlphaLevel = 0

        ' Zero stays zero after negation and falls into the else branch, so it highlights the plus
        ' button; ValideAjustement shows zero without a sign, so the Replace calls leave its text
        ' unchanged.
        valeurBD = -valeurBD 'Inverser le signe

        If valeurBD < 0 Then
            ' Replace swaps every "+" in the text, which in the format written by ValideAjustement
            ' is only the leading sign.
            controle.Text = controle.Text.Replace("+", "-")
            boutonMoins.Appearance = ApparenceActif
            boutonPlus.Appearance = ApparenceInactif
        Else
            controle.Text = controle.Text.Replace("-", "+")
            boutonMoins.Appearance = ApparenceInactif
            boutonPlus.Appearance = ApparenceActif
        End If

    End Sub

    ''' <summary>
    ''' Validates a grid cell holding a signed decimal, also stripping the foot and inch marks ' and
    ''' ", and on success writes the parsed Double into the cell's Value; on failure it returns
    ''' False without touching the cell. Empty text becomes 0.
    ''' </summary>
    Public Shared Function ValideEditor(ByRef controle As Infragistics.Win.UltraWinGrid.UltraGridCell) As Boolean

        Dim TexteAff As String

        TexteAff = controle.Text
        TexteAff = TexteAff.Replace(UNITESSURFACE, "")
        TexteAff = TexteAff.Replace(UNITESLONG, "")
        TexteAff = TexteAff.Replace("'", "")
        TexteAff = TexteAff.Replace("""", "")
        TexteAff = TexteAff.Replace(".", ",")
        TexteAff = TexteAff.Replace(" ", "")
        TexteAff = TexteAff.Replace(ChrW(160), "")
        TexteAff = TexteAff.Replace("$", "")
        If TexteAff = "" Then
            TexteAff = "0"
        End If
        ' Accepts digits, at most one comma and at most one minus, which must be the first
        ' character, and rejects a lone comma or a lone minus; for example "-3'" becomes "-3" and
        ' passes, while "3-" fails.
        If Regex.IsMatch(TexteAff, "[^0-9,-]") Or Regex.Matches(TexteAff, ",").Count > 1 Or Regex.Matches(TexteAff, "-").Count > 1 _
                            Or (Regex.IsMatch(TexteAff, "-") And Not TexteAff.StartsWith("-")) Or TexteAff = "," Or TexteAff = "-" Then
            Return False
        Else
            ' When the cell has been disposed the write is skipped, but the call still returns
            ' True.
            If Not controle.Disposed Then
                controle.Value = Convert.ToDouble(TexteAff, VarGlob.frLocaleGlob)
            End If
            Return True
        End If

    End Function

    ''' <summary>
    ''' Applies the same checks as ValideEditor, without the quote-mark stripping, the empty-to-zero
    ''' default or the Disposed check. The cell's Value receives the number as an N2 string rather
    ''' than a Double, so "3.456" is stored as the text of 3.46 in the current culture.
    ''' </summary>
    Public Shared Function ValideEditorQteGraph(ByRef controle As Infragistics.Win.UltraWinGrid.UltraGridCell) As Boolean

        Dim TexteAff As String

        TexteAff = controle.Text
        TexteAff = TexteAff.Replace(UNITESSURFACE, "")
        TexteAff = TexteAff.Replace(UNITESLONG, "")
        TexteAff = TexteAff.Replace(".", ",")
        TexteAff = TexteAff.Replace(" ", "")
        TexteAff = TexteAff.Replace(ChrW(160), "")
        TexteAff = TexteAff.Replace("$", "")
        If Regex.IsMatch(TexteAff, "[^0-9,-]") Or Regex.Matches(TexteAff, ",").Count > 1 Or Regex.Matches(TexteAff, "-").Count > 1 _
                            Or (Regex.IsMatch(TexteAff, "-") And Not TexteAff.StartsWith("-")) Or TexteAff = "," Or TexteAff = "-" Then
            Return False
        Else
            controle.Value = Convert.ToDouble(TexteAff, VarGlob.frLocaleGlob).ToString("N2")
            Return True
        End If

    End Function

    ''' <summary>
    ''' Removes every apostrophe from the name in place; nothing is rejected.
    ''' </summary>
    Public Shared Sub ValideNomSalle(ByRef nom As String)
        nom = nom.Replace("'", "")
    End Sub

    ''' <summary>
    ''' Accepts an unsigned decimal with at most one comma, writes it to valeur and rewrites
    ''' texteAffiche in N2; for example " 1.5" gives 1.5 and "1,50" under a French culture. Empty
    ''' text passes the check and is then read as 0.
    ''' </summary>
    Public Shared Function ValideTempsReq(ByRef texteAffiche As String, ByRef valeur As Double) As Boolean
        Dim texte As String = texteAffiche
        texte = texte.Replace(".", ",")
        texte = texte.Replace(" ", "")
        texte = texte.Replace(ChrW(160), "")

        If Regex.IsMatch(texte, "[^0-9,]") Or Regex.Matches(texte, ",").Count > 1 _
                                        Or texte = "," Then 'Si c'est invalide
            Return False
        Else
            If texte = "" Then
                texte = "0"
            End If
            valeur = Convert.ToDouble(texte, VarGlob.frLocaleGlob)
            texteAffiche = valeur.ToString("N2")
            Return True
        End If
    End Function

    ''' <summary>
    ''' Accepts only digits once spaces are removed, so the dot-to-comma step turns "1.5" into
    ''' "1,5", which is then rejected; empty text gives 0. texteAffiche is read but never rewritten.
    ''' </summary>
    Public Shared Function ValideEntier(ByRef texteAffiche As String, ByRef valeur As Integer) As Boolean
        Dim texte As String = texteAffiche
        texte = texte.Replace(".", ",")
        texte = texte.Replace(" ", "")
        texte = texte.Replace(ChrW(160), "")

        If Regex.IsMatch(texte, "[^0-9]") Then 'Si c'est invalide
            Return False
        Else
            If texte = "" Then
                texte = "0"
            End If
            valeur = CInt(texte)
            Return True
        End If
    End Function
    ''' <summary>
    ''' Same digit-only rule as ValideEntier, but the value is accepted only from 0 to 100
    ''' inclusive; out-of-range input returns False and leaves valeur unchanged, while empty text
    ''' counts as 0 and passes.
    ''' </summary>
    Public Shared Function ValideEntierPourcent(ByRef texteAffiche As String, ByRef valeur As Integer) As Boolean
        Dim texte As String = texteAffiche
        texte = texte.Replace(".", ",")
        texte = texte.Replace(" ", "")
        texte = texte.Replace(ChrW(160), "")

        If Regex.IsMatch(texte, "[^0-9]") Then 'Si c'est invalide
            Return False
        Else
            If texte = "" Then
                texte = "0"
            End If
            If CInt(texte) >= 0 And CInt(texte) <= 100 Then
                valeur = CInt(texte)
                Return True
            Else
                Return False
            End If
        End If
    End Function

    ''' <summary>
    ''' Only checks that the text is all digits once spaces are removed, so empty text returns True;
    ''' no value is produced.
    ''' </summary>
    Public Shared Function ValideEntierSeulement(ByRef texteAffiche As String) As Boolean
        Dim texte As String = texteAffiche
        texte = texte.Replace(".", ",")
        texte = texte.Replace(" ", "")
        texte = texte.Replace(ChrW(160), "")

        If Regex.IsMatch(texte, "[^0-9]") Then 'Si c'est invalide
            Return False
        Else
            Return True
        End If
    End Function

    ''' <summary>
    ''' Accepts an unsigned decimal from 0 to 100 inclusive, with empty text counting as 0. On any
    ''' rejection texteAffiche is reset from the current valeur using the default ToString. On
    ''' success only valeur is updated, so the typed text stays as entered.
    ''' </summary>
    Public Shared Function ValidePourcentage(ByRef texteAffiche As String, ByRef valeur As Double) As Boolean
        Dim texte As String = texteAffiche
        texte = texte.Replace(".", ",")
        texte = texte.Replace(" ", "")
        texte = texte.Replace(ChrW(160), "")

        If texte = "" Then
            texte = "0"
        End If

        If Regex.IsMatch(texte, "[^0-9,]") Or Regex.Matches(texte, ",").Count > 1 Or texte = "," Then 'Si c'est invalide
            texteAffiche = valeur.ToString
            Return False
        ElseIf Convert.ToDouble(texte, VarGlob.frLocaleGlob) >= 0 And Convert.ToDouble(texte, VarGlob.frLocaleGlob) <= 100 Then
            valeur = Convert.ToDouble(texte, VarGlob.frLocaleGlob)
            Return True
        Else
            texteAffiche = valeur.ToString
            Return False
        End If
    End Function

    ''' <summary>
    ''' Follows the same rules and gives the same outcomes as ValidePourcentage, step for step.
    ''' </summary>
    Public Shared Function ValidePourcentageWiz(ByRef texteAffiche As String, ByRef valeur As Double) As Boolean
        Dim texte As String = texteAffiche
        texte = texte.Replace(".", ",")
        texte = texte.Replace(" ", "")
        texte = texte.Replace(ChrW(160), "")

        If texte = "" Then
            texte = "0"
        End If

        If Regex.IsMatch(texte, "[^0-9,]") Or Regex.Matches(texte, ",").Count > 1 Or texte = "," Then 'Si c'est invalide
            texteAffiche = valeur.ToString
            Return False
        ElseIf Convert.ToDouble(texte, VarGlob.frLocaleGlob) >= 0 And Convert.ToDouble(texte, VarGlob.frLocaleGlob) <= 100 Then
            valeur = Convert.ToDouble(texte, VarGlob.frLocaleGlob)
            Return True
        Else
            texteAffiche = valeur.ToString
            Return False
        End If
    End Function

    ''' <summary>
    ''' Parses a length after stripping both unit suffixes and "$", and rewrites texteAffiche on
    ''' both paths as the value in N2 followed by UNITESLONG. Empty text becomes 0 and is accepted.
    ''' Invalid text shows an error, restores the text from the unchanged valeur and returns False.
    ''' Example: "12.5 pi" gives 12.5, shown as "12,50 pi" under French.
    ''' </summary>
    Public Shared Function ValideDimensionForme(ByRef texteAffiche As String, ByRef valeur As Double) As Boolean
        Dim texte As String = texteAffiche
        texte = texte.Replace(UNITESSURFACE, "")
        texte = texte.Replace(UNITESLONG, "")
        texte = texte.Replace(".", ",")
        texte = texte.Replace(" ", "")
        texte = texte.Replace(ChrW(160), "")
        texte = texte.Replace("$", "")
        If texte = "" Then
            texte = "0"
        ElseIf Regex.IsMatch(texte, "[^0-9,]") Or Regex.Matches(texte, ",").Count > 1 Or texte = "," Then
            MessageBox.Show("Vous devez entrer un nombre décimal plus grand que zéro", "Erreur",
                                            MessageBoxButtons.OK, MessageBoxIcon.Error)
            texteAffiche = valeur.ToString("N2") & UNITESLONG
            Return False
        End If

        valeur = Convert.ToDouble(texte, VarGlob.frLocaleGlob)
        texteAffiche = valeur.ToString("N2") & UNITESLONG
        Return True
    End Function

    ''' <summary>
    ''' Works like ValideDimensionForme, except that only UNITESLONG is stripped and the rewritten
    ''' text carries no unit suffix.
    ''' </summary>
    Public Shared Function valideNombreSeulement(ByRef texteAffiche As String, ByRef valeur As Double) As Boolean
        Dim texte As String = texteAffiche
        texte = texte.Replace(UNITESLONG, "")
        texte = texte.Replace(".", ",")
        texte = texte.Replace(" ", "")
        texte = texte.Replace(ChrW(160), "")

        If texte = "" Then
            texte = "0"
        ElseIf Regex.IsMatch(texte, "[^0-9,]") Or Regex.Matches(texte, ",").Count > 1 Or texte = "," Then
            MessageBox.Show("Vous devez entrer un nombre décimal plus grand que zéro", "Erreur",
                                            MessageBoxButtons.OK, MessageBoxIcon.Error)
            texteAffiche = valeur.ToString("N2")
            Return False
        End If

        valeur = Convert.ToDouble(texte, VarGlob.frLocaleGlob)
        texteAffiche = valeur.ToString("N2")
        Return True
    End Function

    ''' <summary>
    ''' Parses an amount of money, removing "$" before the checks and writing " $" back after the N2
    ''' value; for example "1234.5$" becomes 1234.5 and is shown as 1234.5 in N2 followed by " $".
    ''' </summary>
    Public Shared Function valideArgent(ByRef texteAffiche As String, ByRef valeur As Double) As Boolean
        Dim texte As String = texteAffiche
        texte = texte.Replace("$", "")
        texte = texte.Replace(".", ",")
        texte = texte.Replace(" ", "")
        texte = texte.Replace(ChrW(160), "")

        If texte = "" Then
            texte = "0"
        ElseIf Regex.IsMatch(texte, "[^0-9,]") Or Regex.Matches(texte, ",").Count > 1 Or texte = "," Then
            MessageBox.Show("Vous devez entrer un nombre décimal plus grand que zéro", "Erreur",
                                            MessageBoxButtons.OK, MessageBoxIcon.Error)
            texteAffiche = valeur.ToString("N2") & " $"
            Return False
        End If

        valeur = Convert.ToDouble(texte, VarGlob.frLocaleGlob)
        texteAffiche = valeur.ToString("N2") & " $"
        Return True
    End Function

    ''' <summary>
    ''' Returns the percentage from 0 to 100 as a Double, or -1 when the text is not an unsigned
    ''' decimal or lies outside that range; "%" and spaces are ignored, and empty text gives 0.
    ''' </summary>
    Public Shared Function validePourcentageP0(ByVal texte As String) As Double
        Dim LeTexte As String
        LeTexte = texte.Replace(".", ",")
        LeTexte = LeTexte.Replace("%", "")
        LeTexte = LeTexte.Replace(" ", "")
        LeTexte = LeTexte.Replace(ChrW(160), "")

        If LeTexte = "" Then LeTexte = "0"
        If Regex.IsMatch(LeTexte, "[^0-9,]") Or Regex.Matches(LeTexte, ",").Count > 1 Or LeTexte = "," Then
            Return -1
        ElseIf Convert.ToDouble(LeTexte, VarGlob.frLocaleGlob) >= 0 And Convert.ToDouble(LeTexte, VarGlob.frLocaleGlob) <= 100 Then
            Return Convert.ToDouble(LeTexte, VarGlob.frLocaleGlob)
        Else
            Return -1
        End If
    End Function

    ''' <summary>
    ''' Converts a percentage on the 0 to 100 scale into the stored fraction by rounding to two
    ''' decimals and then dividing by 100, so "33.3333 %" gives 0.3333. When texte is Nothing, the
    ''' current valeur times 100 is checked instead, which re-validates the stored value. texte is
    ''' never rewritten.
    ''' </summary>
    Public Shared Function validePourcentage100(ByRef texte As String, ByRef valeur As Double) As Boolean
        Dim TexteToConvert As String
        Dim TexteCorrige As String

        'TEXTE doit contenir la valeur du pourcentage sur une échelle de 0 à 100
        'VALEUR doit contenir l'information NON convertie à la base de données (ex: la TexteProposées est sauvegardée sur 1 à 0 dans la BD)

        'Pour corriger la forme et transformer en nombre
        If texte Is Nothing Then
            ' The Double becomes text through VB's implicit conversion, which uses the current
            ' culture; the dot-to-comma step below makes either decimal mark parseable.
            TexteToConvert = valeur * 100
        Else
            TexteToConvert = texte
        End If
        TexteCorrige = TexteToConvert.Replace(".", ",")
        TexteCorrige = TexteCorrige.Replace("%", "")
        TexteCorrige = TexteCorrige.Replace(" ", "")
        TexteCorrige = TexteCorrige.Replace(ChrW(160), "")

        If TexteCorrige = "" Then TexteCorrige = "0"
        If Regex.IsMatch(TexteCorrige, "[^0-9,]") Or Regex.Matches(TexteCorrige, ",").Count > 1 Or TexteCorrige = "," Then
            MessageBox.Show("Vous devez entrer un nombre entre 0 et 100", "Erreur")
            Return False
        ElseIf Convert.ToDouble(TexteCorrige, VarGlob.frLocaleGlob) >= 0 Then
            valeur = Math.Round(Convert.ToDouble(TexteCorrige, VarGlob.frLocaleGlob), 2) / 100
            Return True
        Else
            MessageBox.Show("Vous devez entrer un nombre plus grand que 0", "Erreur")
            Return False
        End If
    End Function

    ''' <summary>
    ''' Works like validePourcentage100 but without rounding, and on success texte is rewritten as
    ''' the percentage followed by " %"; for example "7.25" stores 0.0725 and shows 7.25 in the
    ''' current culture, followed by " %".
    ''' </summary>
    Public Shared Function validePourcentageP1(ByRef texte As String, ByRef valeur As Double) As Boolean
        Dim TexteToConvert As String
        Dim TexteCorrige As String

        'TEXTE doit contenir la valeur du pourcentage sur une échelle de 0 à 100
        'VALEUR doit contenir l'information NON convertie à la base de données (ex: la TexteProposées est sauvegardée sur 1 à 0 dans la BD)

        'Pour corriger la forme et transformer en nombre
        If texte Is Nothing Then
            TexteToConvert = valeur * 100
        Else
            TexteToConvert = texte
        End If
        TexteCorrige = TexteToConvert.Replace(".", ",")
        TexteCorrige = TexteCorrige.Replace("%", "")
        TexteCorrige = TexteCorrige.Replace(" ", "")
        TexteCorrige = TexteCorrige.Replace(ChrW(160), "")

        If TexteCorrige = "" Then TexteCorrige = "0"
        If Regex.IsMatch(TexteCorrige, "[^0-9,]") Or Regex.Matches(TexteCorrige, ",").Count > 1 Or TexteCorrige = "," Then
            MessageBox.Show("Vous devez entrer un nombre entre 0 et 100", "Erreur")
            Return False
        ElseIf Convert.ToDouble(TexteCorrige, VarGlob.frLocaleGlob) >= 0 Then
            valeur = Convert.ToDouble(TexteCorrige, VarGlob.frLocaleGlob) / 100
            ' The "0.0####" format shows at least one decimal and at most five, so 50 is shown as
            ' "50.0" or "50,0", depending on the culture.
            texte = (valeur * 100).ToString("0.0####") & " %"
            Return True
        Else
            MessageBox.Show("Vous devez entrer un nombre plus grand que 0", "Erreur")
            Return False
        End If
    End Function

    ''' <summary>
    ''' Parses an optional unsigned decimal into tag. Empty text yields Nothing and counts as valid.
    ''' Invalid text clears both tag and texte and returns False. Valid text stores a boxed Double,
    ''' so "2.5 $" gives 2.5.
    ''' </summary>
    Public Shared Function validedoubleOuRien(ByRef texte As String, ByRef tag As Object) As Boolean
        Dim texteCorrige As String = texte
        texteCorrige = texteCorrige.Replace(".", ",")
        texteCorrige = texteCorrige.Replace("$", "")
        texteCorrige = texteCorrige.Replace(" ", "")
        texteCorrige = texteCorrige.Replace(ChrW(160), "")

        If texteCorrige = "" Then
            tag = Nothing
            Return True
        ElseIf Regex.IsMatch(texteCorrige, "[^0-9,]") Or Regex.Matches(texteCorrige, ",").Count > 1 Or texteCorrige = "," Then 'Si c'est invalide
            tag = Nothing
            texte = ""
            Return False
        Else
            tag = Convert.ToDouble(texteCorrige, VarGlob.frLocaleGlob)
            Return True
        End If
    End Function
    ''' <summary>
    ''' Parses a dimension whose unit suffix is passed in unites, and rewrites the text with the
    ''' value and that suffix, as a whole number when unites is " po" and in N2 otherwise. Empty
    ''' text gives 0; invalid text shows an error and restores the text from the unchanged valeur.
    ''' </summary>
    Public Shared Function ValideDimensionPorteFen(ByRef texteAffiche As String, ByRef valeur As Double, ByVal unites As String) As Boolean
        Dim texte As String = texteAffiche
        texte = texte.Replace(unites, "")
        texte = texte.Replace(".", ",")
        texte = texte.Replace(" ", "")
        texte = texte.Replace(ChrW(160), "")
        texte = texte.Replace("$", "")
        If texte = "" Then
            texte = "0"
        ElseIf Regex.IsMatch(texte, "[^0-9,]") Or Regex.Matches(texte, ",").Count > 1 Or texte = "," Then
            MessageBox.Show("Vous devez entrer un nombre décimal plus grand que zéro", "Erreur",
                                            MessageBoxButtons.OK, MessageBoxIcon.Error)
            If unites = " po" Then
                texteAffiche = valeur.ToString("N0") & unites
            Else
                texteAffiche = valeur.ToString("N2") & unites
            End If
            Return False
        End If
        valeur = Convert.ToDouble(texte, VarGlob.frLocaleGlob)

        ' Only the display is rounded: with " po", "30.6 po" stores 30.6 in valeur but shows "31
        ' po".
        If unites = " po" Then
            texteAffiche = valeur.ToString("N0") & unites
        Else
            texteAffiche = valeur.ToString("N2") & unites
        End If
        Return True
    End Function

    ''' <summary>
    ''' Parses a signed decimal adjustment: any "+" is dropped, a single leading "-" is kept, and
    ''' the value goes to valeur, with empty text giving 0. texteAffiche is never rewritten, and
    ''' invalid text shows an error and leaves valeur as it was.
    ''' </summary>
    Public Shared Function valideAjustStruct(ByRef texteAffiche As String, ByRef valeur As Double) As Boolean

        'Inclusion des caractères "+" et "-" dans l'ajustement

        Dim texte As String = texteAffiche
        texte = texte.Replace(UNITESSURFACE, "")
        texte = texte.Replace(UNITESLONG, "")
        texte = texte.Replace("+", "")
        texte = texte.Replace(".", ",")
        texte = texte.Replace(" ", "")
        texte = texte.Replace(ChrW(160), "")

        If texte = "" Then
            texte = "0"
        ElseIf Regex.IsMatch(texte, "[^0-9,-]") Or Regex.Matches(texte, ",").Count > 1 _
                            Or Regex.Matches(texte, "-").Count > 1 _
                            Or (Regex.IsMatch(texte, "-") And Not texte.StartsWith("-")) _
                            Or texte = "," Or texte = "-" Then
            MessageBox.Show("Vous devez entrer un nombre décimal", "Erreur",
                                            MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return False
        End If

        valeur = Convert.ToDouble(texte, VarGlob.frLocaleGlob)
        Return True
    End Function

    ''' <summary>
    ''' Accepts a whole number of degrees from 1 to 90 inclusive, ignoring spaces and "°". Empty
    ''' text becomes 0 and so fails the range check, and any decimal mark makes the text fail the
    ''' digit check.
    ''' </summary>
    Public Shared Function ValideAngle(ByRef texteAffiche As String, ByRef valeur As Integer) As Boolean
        Dim texte As String = texteAffiche
        texte = texte.Replace(".", ",")
        texte = texte.Replace(".", ",")
        texte = texte.Replace(" ", "")
        texte = texte.Replace(ChrW(160), "")
        texte = texte.Replace("°", "")
        If Regex.IsMatch(texte, "[^0-9]") Then 'Si c'est invalide
            Return False
        Else
            If texte = "" Then
                texte = "0"
            End If
            If CInt(texte) >= 1 And CInt(texte) <= 90 Then
                valeur = CInt(texte)
                Return True
            Else
                Return False
            End If
        End If
    End Function

    ''' <summary>
    ''' Parses a length in feet and inches with an optional angle after "&lt;", such as 5' 6" &lt;
    ''' 30. longueur receives feet plus inches divided by 12, and angle receives radians, or -1 when
    ''' no angle is given. Pieces are found by pattern and cut out of input one at a time, with -1
    ''' marking a piece not yet found.
    ''' </summary>
    Public Shared Function valideLongueurAngle(ByVal input As String, ByRef longueur As Double, ByRef angle As Double)
        input = input.Replace("°", "")
        If Regex.IsMatch(input, "[^0-9,.'""< -]") Then
            '''renvoie 'false' si la longueur contient des caractères autres que ' " < chiffre , . or space
            Return False
        End If
        Dim pieds As Double = -1
        Dim pouces As Double = -1
        Dim angleTemp As Double = -1
        ' Feet are a number followed by an apostrophe; the matched text is cut out of input so
        ' that later patterns cannot read the same digits again.
        Dim correspondance As Match = Regex.Match(input, "[0-9]+([,.][0-9]*)?'")
        If correspondance IsNot Match.Empty Then
            input = input.Replace(correspondance.ToString, "")
            pieds = correspondance.ToString.Replace("'", "").Replace(".", ",")
        End If
        correspondance = Regex.Match(input, "[0-9]+([,.][0-9]*)?""")
        If correspondance IsNot Match.Empty Then
            input = input.Replace(correspondance.ToString, "")
            pouces = correspondance.ToString.Replace("""", "").Replace(".", ",")
        End If
        ' The angle is taken before any bare number so that its digits are not read as feet or
        ' inches; an optional space and a minus may follow the "<".
        correspondance = Regex.Match(input, "< ?-?[0-9]+([,.][0-9]*)?")
        If correspondance IsNot Match.Empty Then
            input = input.Replace(correspondance.ToString, "")
            angleTemp = correspondance.ToString.Replace("<", "").Replace(" ", "").Replace(".", ",")
        End If
        ' With no ' or " marker, the first bare number is taken as feet, and the next step can
        ' then read a second bare number as inches.
        If pieds = -1 And pouces = -1 Then
            correspondance = Regex.Match(input, "[0-9]+([,.][0-9]*)?")
            If correspondance IsNot Match.Empty Then
                input = input.Replace(correspondance.ToString, "")
                pieds = correspondance.ToString.Replace("'", "").Replace(".", ",")
            End If
        End If
        ' Example: "5 6 <30" first loses "<30" to the angle, then "5" becomes feet, and here the
        ' remaining "6" becomes inches.
        If pieds <> -1 And pouces = -1 Then
            correspondance = Regex.Match(input, "[0-9]+([,.][0-9]*)?")
            If correspondance IsNot Match.Empty Then
                pouces = correspondance.ToString.Replace("'", "").Replace(".", ",")
            End If
        End If
        ' Input with neither feet nor inches, such as an angle alone, is rejected.
        If pieds = -1 And pouces = -1 Then
            Return False
        End If
        If pieds = -1 Then pieds = 0
        If pouces = -1 Then pouces = 0

        ' Worked example: 5 feet and 6 inches give 5 + 6/12 = 5.5.
        longueur = pieds + (pouces / 12)

        ' Degrees become radians, so 30 gives about 0.5236.
        If angleTemp <> -1 Then
            angle = angleTemp * Math.PI / 180
        Else
            angle = -1
        End If
        Return True
    End Function

    ''' <summary>
    ''' Works like valideNombreSeulement but keeps and displays four decimals with N4; for example
    ''' "1.5" is stored as 1.5 and shown as "1,5000" under French.
    ''' </summary>
    Public Shared Function valideNb4Dec(ByRef texteAffiche As String, ByRef valeur As Double) As Boolean
        Dim origCulture As CultureInfo = Thread.CurrentThread.CurrentCulture
        Dim texte As String = texteAffiche
        texte = texte.Replace(".", ",")
        texte = texte.Replace(" ", "")
        texte = texte.Replace(ChrW(160), "")

        If texte = "" Then
            texte = "0"
        ElseIf Regex.IsMatch(texte, "[^0-9,]") Or Regex.Matches(texte, ",").Count > 1 Or texte = "," Then
            MessageBox.Show("Vous devez entrer un nombre décimal plus grand que zéro", "Erreur",
                                            MessageBoxButtons.OK, MessageBoxIcon.Error)
            texteAffiche = valeur.ToString("N4")
            Return False
        End If

        valeur = Convert.ToDouble(texte, VarGlob.frLocaleGlob)
        texteAffiche = valeur.ToString("N4")
        Return True
    End Function
End Class
