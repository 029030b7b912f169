''' <summary>
''' Sizes cold- and hot-water supply pipes from the numbers of sanitary appliances entered on the
''' form, and saves each result as an RTF calculation note. The two calculate buttons run parallel
''' routines. Each fills per-appliance tables of flow, diameter and usage coefficient and multiplies
''' them by the counts. Each then gives either a diameter directly (one appliance, or a usage total
''' Y of 15 or less through Diam_Exutoire) or a probable flow from a simultaneity coefficient. Both
''' save the note in the folder held by Aff.msgResult and keep its path in Fichier_NotedeCalcul,
''' which the two edit buttons open with the viewer chosen by Aff.Editeur. The other handlers enable
''' the correction boxes and open the help and flow–velocity forms.
''' </summary>
Public Class frmDebitProbable
    ''' <summary>
    ''' Full path of the last note written by either calculation, empty until one completes. Both
    ''' edit buttons open this path. A calculation stopped by an invalid coefficient returns before
    ''' this field is assigned, so it keeps the previous path.
    ''' </summary>
    Private Fichier_NotedeCalcul As String = String.Empty


    ''' <summary>
    ''' Cold-water calculation. It builds the appliance tables, reads the counts, writes the note
    ''' header and reads the correction coefficient. It then sums flow, Y and units while listing
    ''' appliances, and finally branches on the unit count j and on Y before saving the note.
    ''' </summary>
    Private Sub BtnCalcul_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnCalcul.Click
        ' Indexes 0 to 25 identify appliance types, and every table below uses the same index. A
        ' new type therefore needs an entry in each array and a control read into NbreAp.
        Dim NbreAp(0 To 25) As Integer
        Dim j, i As Integer
        Dim TotDebit As Double
        Dim DebitPond As Double
        Dim Tot_coef_utilisation As Double
        Dim Coef_simult As Double
        ' In this routine, app_Debit feeds the gross flow and app_coef_utilisation feeds Y.
        ' app_diametre gives the direct diameter in mm when only one unit is counted.
        Dim app_Debit(0 To 25), app_coef_simult_Y(0 To 25), app_diametre(0 To 25), app_diametre_EC(0 To 25), app_coef_utilisation(0 To 25) As Double
        Dim app_lib(0 To 25) As String
        Dim Texte As String = String.Empty

        ' No control is read into index 0, so its count stays 0 and it never adds to the sums or
        ' appears in the note.
        app_lib(0) = "Autre - Divers 1"
        app_Debit(0) = 0
        app_coef_simult_Y(0) = 0
        app_diametre(0) = 0
        app_diametre_EC(0) = 0
        app_coef_utilisation(0) = 0.5

        ' Types backed by a class take their values from an instance (Q_EF, Q_EC, Ø_int, Y_app),
        ' and Calcul_EC reads the same classes. The other types use literal values written here
        ' and again in Calcul_EC.
        Dim EvierF As New Evier
        app_lib(1) = "Evier - Timbre d'office - Kitchenette"
        app_Debit(1) = EvierF.Q_EF
        app_coef_simult_Y(1) = EvierF.Q_EF
        app_diametre(1) = EvierF.Ø_int
        app_diametre_EC(1) = EvierF.Ø_int
        app_coef_utilisation(1) = EvierF.Y_app

        Dim Lavabof As New Lavabo
        app_lib(2) = "Lavabo ou vasque"
        app_Debit(2) = Lavabof.Q_EF
        app_coef_simult_Y(2) = Lavabof.Q_EC
        app_diametre(2) = Lavabof.Ø_int
        app_diametre_EC(2) = Lavabof.Ø_int
        app_coef_utilisation(2) = Lavabof.Y_app

        Dim Baignoiref As New Baignoire
        app_lib(3) = "Baignoire"
        app_Debit(3) = Baignoiref.Q_EF
        app_coef_simult_Y(3) = Baignoiref.Q_EC
        app_diametre(3) = Baignoiref.Ø_int
        app_diametre_EC(3) = Baignoiref.Ø_int
        app_coef_utilisation(3) = Baignoiref.Y_app

        Dim Doucheref As New Douche
        app_lib(4) = "Douche"
        app_Debit(4) = Doucheref.Q_EF
        app_coef_simult_Y(4) = Doucheref.Q_EC
        app_diametre(4) = Doucheref.Ø_int
        app_diametre_EC(4) = Doucheref.Ø_int
        app_coef_utilisation(4) = Doucheref.Y_app

        Dim WC_Reservoirf As New WC_Reservoir
        app_lib(5) = "WC avec réservoir de chasse à usage individuel"
        app_Debit(5) = WC_Reservoirf.Q_EF
        ' The zeros in the hot-water columns mean this type adds nothing to any hot-water sum.
        app_coef_simult_Y(5) = 0
        app_diametre(5) = WC_Reservoirf.Ø_int
        app_diametre_EC(5) = 0
        app_coef_utilisation(5) = WC_Reservoirf.Y_app

        ' Index 25 is set out of numeric order. It lies beyond the 0 to 24 range used by
        ' Calcul_EC, so it exists only for cold water.
        app_lib(25) = "WC avec réservoir de chasse à usage collectif"
        app_Debit(25) = 0.12
        app_coef_simult_Y(25) = 0
        app_diametre(25) = 10
        app_diametre_EC(25) = 0
        app_coef_utilisation(25) = 1

        app_lib(6) = "WC avec robinet de chasse"
        app_Debit(6) = 1.5
        app_coef_simult_Y(6) = 0
        app_diametre(6) = 100
        app_diametre_EC(6) = 0
        app_coef_utilisation(6) = 1

        app_lib(7) = "Lave-main"
        app_Debit(7) = 0.1
        app_coef_simult_Y(7) = 0.1
        app_diametre(7) = 10
        app_diametre_EC(7) = 10
        app_coef_utilisation(7) = 0.5

        app_lib(8) = "Lave-bassin"
        app_Debit(8) = 0.33
        app_coef_simult_Y(8) = 0.33
        app_diametre(8) = 13
        app_diametre_EC(8) = 13
        app_coef_utilisation(8) = 0.5

        app_lib(9) = "Lavabo de soin ou auge"
        app_Debit(9) = 0.2
        app_coef_simult_Y(9) = 0.2
        app_diametre(9) = 10
        app_diametre_EC(9) = 10
        app_coef_utilisation(9) = 0.5

        app_lib(10) = "Vidoir hôpital"
        app_Debit(10) = 0.33
        app_coef_simult_Y(10) = 0
        app_diametre(10) = 13
        app_diametre_EC(10) = 0
        app_coef_utilisation(10) = 0.5

        app_lib(11) = "Vidoir mural"
        app_Debit(11) = 0.2
        app_coef_simult_Y(11) = 0.2
        app_diametre(11) = 10
        app_diametre_EC(11) = 10
        app_coef_utilisation(11) = 0.5

        app_lib(12) = "Poste dialyse"
        app_Debit(12) = 0.2
        app_coef_simult_Y(12) = 0.2
        app_diametre(12) = 10
        app_diametre_EC(12) = 10
        app_coef_utilisation(12) = 0.5

        app_lib(13) = "Fontaine réfrigérée"
        app_Debit(13) = 0.1
        app_coef_simult_Y(13) = 0
        app_diametre(13) = 10
        app_diametre_EC(13) = 0
        app_coef_utilisation(13) = 0.5

        app_lib(14) = "Distributeur de boisson"
        app_Debit(14) = 0.1
        app_coef_simult_Y(14) = 0
        app_diametre(14) = 10
        app_diametre_EC(14) = 0
        app_coef_utilisation(14) = 0.5

        Dim Lavabo_Collectif1f As New Lavabo_Collectif
        app_lib(15) = "Lavabo collectif (par jet)"
        app_Debit(15) = Lavabo_Collectif1f.Q_EF
        app_coef_simult_Y(15) = Lavabo_Collectif1f.Q_EC
        app_diametre(15) = Lavabo_Collectif1f.Ø_int
        app_diametre_EC(15) = Lavabo_Collectif1f.Ø_int
        app_coef_utilisation(15) = Lavabo_Collectif1f.Y_app

        Dim Bidetf As New Bidet
        app_lib(16) = "Bidet"
        app_Debit(16) = Bidetf.Q_EF
        app_coef_simult_Y(16) = Bidetf.Q_EC
        app_diametre(16) = Bidetf.Ø_int
        app_diametre_EC(16) = Bidetf.Ø_int
        app_coef_utilisation(16) = Bidetf.Y_app

        app_lib(17) = "Poste d'eau robinet 1/2"
        app_Debit(17) = 0.33
        app_coef_simult_Y(17) = 0
        app_diametre(17) = 12
        app_diametre_EC(17) = 0
        ' A coefficient of 2 weighs four times as much in Y as a 0.5 appliance. For example, 8 of
        ' these taps give Y = 16 and a gross flow of 8 × 0.33 = 2.64 L/s, which leads to the
        ' probable-flow branch.
        app_coef_utilisation(17) = 2

        app_lib(18) = "Poste d'eau robinet 3/4"
        app_Debit(18) = 0.42
        app_coef_simult_Y(18) = 0
        app_diametre(18) = 13
        app_diametre_EC(18) = 0
        app_coef_utilisation(18) = 2

        app_lib(19) = "Autre - Divers 2"
        app_Debit(19) = 0.1
        app_coef_simult_Y(19) = 0
        app_diametre(19) = 10
        app_diametre_EC(19) = 10
        app_coef_utilisation(19) = 0.5

        app_lib(20) = "Urinoir avec robinet individuel"
        app_Debit(20) = 0.15
        app_coef_simult_Y(20) = 0
        app_diametre(20) = 10
        app_diametre_EC(20) = 0
        app_coef_utilisation(20) = 0.5

        app_lib(21) = "Urinoir à action siphonique"
        app_Debit(21) = 0.5
        app_coef_simult_Y(21) = 0
        app_diametre(21) = 100
        app_diametre_EC(21) = 0
        app_coef_utilisation(21) = 0.5

        app_lib(22) = "Bac à laver"
        app_Debit(22) = 0.33
        app_coef_simult_Y(22) = 0
        app_diametre(22) = 13
        app_diametre_EC(22) = 0
        app_coef_utilisation(22) = 2

        Dim Lave_Lingef As New Lave_Linge
        app_lib(23) = "Machine à laver le linge"
        app_Debit(23) = Lave_Lingef.Q_EF
        app_coef_simult_Y(23) = Lave_Lingef.Q_EC
        app_diametre(23) = Lave_Lingef.Ø_int
        app_diametre_EC(23) = Lave_Lingef.Ø_int
        app_coef_utilisation(23) = Lave_Lingef.Y_app

        Dim Lave_Vaissellef As New Lave_Vaisselle
        app_lib(24) = "Machine à laver la vaisselle"
        app_Debit(24) = Lave_Vaissellef.Q_EF
        app_coef_simult_Y(24) = Lave_Vaissellef.Q_EC
        app_diametre(24) = Lave_Vaissellef.Ø_int
        app_diametre_EC(24) = Lave_Vaissellef.Ø_int
        app_coef_utilisation(24) = Lave_Vaissellef.Y_app


        ' Every count starts at 0. Index 0 is never read from a control below, so it keeps this
        ' value.
        For i = 0 To 25
            NbreAp(i) = 0
        Next i

        ' NumericUpDown.Value is a Decimal. Assigning it to an Integer element converts it, so a
        ' fractional entry is rounded to a whole count.
        NbreAp(1) = NudEvier.Value
        NbreAp(2) = NudLavabo.Value
        NbreAp(3) = NudBaignoire.Value
        NbreAp(4) = NudDouche.Value
        NbreAp(5) = NudWC.Value
        NbreAp(25) = NudWCcollectif.Value
        NbreAp(6) = NudWCrobinet.Value
        NbreAp(7) = NudLavemain.Value
        NbreAp(8) = NudLavebassin.Value
        NbreAp(9) = NudAuge.Value
        NbreAp(10) = NudVidoirHop.Value
        NbreAp(11) = NudVidoirMural.Value
        NbreAp(12) = NudDialyse.Value
        NbreAp(13) = NudFontaine.Value
        NbreAp(14) = NudDistrib.Value
        NbreAp(15) = NudLavaboColl.Value
        NbreAp(16) = NudBidet.Value
        NbreAp(17) = NudRob1_2.Value
        NbreAp(18) = NudRob3_4.Value
        NbreAp(19) = NudDivers1.Value
        NbreAp(20) = NudUrinoirRobinet.Value
        NbreAp(21) = NudUrinoirSiphon.Value
        NbreAp(22) = NudBac.Value
        NbreAp(23) = NudLinge.Value
        NbreAp(24) = NudVaisselle.Value

        ' The note is built in memory. The RTF writer writes into this StringWriter, and its text
        ' is saved to disk at the end.
        Dim target As New System.IO.StringWriter()
        Dim rtf As New To_Rtf.RtfAnsiTextWriter(target, New Font(FontFamily.GenericSerif, 12, FontStyle.Regular))
        ' Style properties apply to the text written after them. They are switched off again after
        ' each heading so the body stays plain at 10 pt.
        rtf.Bold = True
        rtf.FontSize = 16
        rtf.Underline = True
        rtf.WriteString("Note de calcul distribution eau froide sanitaire")
        rtf.NewLine()
        rtf.Bold = False
        rtf.FontSize = 10
        rtf.Underline = False

        rtf.NewParagraph()
        rtf.WriteString("Note de calcul du : ")
        ' Now() reaches Mise_en_Forme converted to text in the current culture's date format. The
        ' header therefore shows the timestamp with underscores in place of slashes, spaces and
        ' colons.
        Texte = Mise_en_Forme(Now())
        rtf.WriteString(Texte)
        rtf.NewLine()
        ' Redacteur and Chantier from Aff are copied into the header exactly as stored.
        rtf.WriteString("Rédacteur : " + Aff.Redacteur)
        rtf.NewLine()
        rtf.WriteString("Chantier : " + Aff.Chantier)
        rtf.NewLine()
        rtf.WriteString("Logiciel : Calculette Plomberie version 3.0  2014 - 2018")
        rtf.NewLine()
        rtf.NewLine()
        rtf.FontSize = 12
        rtf.Bold = True
        rtf.Underline = True
        ' The note has two numbered sections: the hypotheses here and the calculation further
        ' down.
        rtf.WriteString("1 - Rappel des hypothèses")
        rtf.Bold = False
        rtf.FontSize = 10
        rtf.Underline = False
        rtf.NewLine()
        rtf.NewLine()
        rtf.WriteString("Codes de calculs:")
        rtf.NewLine()
        rtf.WriteString("-  Débits suivant DTU 60.11 d'octobre 1988")
        rtf.NewLine()
        rtf.WriteString("-  Coefficients de simultanéité suivant DTU ")
        ' A blank or non-numeric coefficient makes CDbl throw. A message is then shown and the
        ' calculation stops. CDbl follows the current culture, so the decimal separator typed must
        ' match it.
        Try
            If Me.RbtnCoefHabitation.Checked = True Then
                Coef_simult = 1
            ElseIf RbtnCoefEcole.Checked = True Then
                Coef_simult = CDbl(TxtCoefCorrectEcole.Text)
            ElseIf RbtnCoefHotel.Checked = True Then
                Coef_simult = CDbl(TxtCoefCorrectHotel.Text)
            End If
        Catch ex As Exception
            MessageBox.Show("Coefficient de correction invalide", Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End Try
        ' A value of exactly 1, whether from the housing option or typed into a box, is reported
        ' as no correction. Any other value is printed with two decimals.
        If Coef_simult = 1 Then
            rtf.WriteString("sans coefficient de correction (= 1).")
            rtf.NewLine()
        Else
            rtf.WriteString("avec coefficient de correction pris égal à " & Coef_simult.ToString("0.00"))
            rtf.NewLine()
        End If
        rtf.WriteString("-  Appareils sanitaires concernés: ")
        rtf.NewLine()
        ' TotDebit and j need no reset here, because numeric locals start at zero on each call.
        Tot_coef_utilisation = 0
        For i = 0 To 25
            ' For example, 10 lave-mains (index 7) give TotDebit = 10 × 0.1 = 1.00, Y = 10 × 0.5 =
            ' 5 and j = 10.
            TotDebit = TotDebit + NbreAp(i) * app_Debit(i)
            Tot_coef_utilisation = Tot_coef_utilisation + NbreAp(i) * app_coef_utilisation(i)
            j = j + NbreAp(i)
            ' Only types with at least one unit are listed. Texte ends up holding the diameter of
            ' the last listed type, which is the only one when j is 1.
            If NbreAp(i) > 0.1 Then
                Texte = app_diametre(i).ToString("#")
                rtf.WriteString(app_lib(i).ToString & " - Nombre: " & NbreAp(i).ToString)
                rtf.NewLine()
            End If
        Next i

        rtf.NewLine()
        rtf.FontSize = 12
        rtf.Bold = True
        rtf.Underline = True
        rtf.WriteString("2 - Calcul")
        rtf.Bold = False
        rtf.FontSize = 10
        rtf.Underline = False
        rtf.NewLine()
        rtf.NewLine()
        ' The gross flow is shown on the form and in the note whatever branch follows, with
        ' thousands separators and two decimals.
        lblDebitEFS.Text = TotDebit.ToString("#,##0.00")
        rtf.WriteString("Débit brut: " & TotDebit.ToString("#,##0.00") & " L/s")
        rtf.NewLine()
        ' j counts units, not types. For example, two showers give j = 2, so they go to the Y test
        ' rather than to the direct diameter.
        Select Case j
            Case 0
                ' With no appliance, the diameter labels are hidden and the weighted flow shows
                ' S.O. The note is still written and saved.
                LblCalDiam.Visible = False
                LblDiamEF.Visible = False
                Lblmm.Visible = False
                lblDebitEFSPond.Text = "S.O."
                LblDebEFPond.Text = " "
                LblDiamEF.Text = " "
                rtf.WriteString("Aucun appareil renseigné!")
                rtf.NewLine()
            Case 1
                ' A single unit takes its diameter straight from the table, without Y or
                ' Diam_Exutoire.
                LblCalDiam.Visible = True
                LblDiamEF.Visible = True
                Lblmm.Visible = True
                lblDebitEFSPond.Text = "S.O."
                LblDebEFPond.Text = "Détermination directe du diamètre de la canalisation suivant valeur DTU"

                LblDiamEF.Text = Texte
                rtf.WriteString("Détermination directe du diamètre de la canalisation suivant valeur DTU")
                rtf.NewLine()
                rtf.WriteString("Diamètre minimal intérieur: " & Texte & " mm")
                rtf.NewLine()
            ' With two or more units, the choice below depends on the weighted total Y rather than
            ' on j.
            Case Is > 1
                ' Y decides between a tabulated diameter (up to and including 15) and a probable
                ' flow (above 15). The two cases cover every value, so the labels are always set.
                ' "Forcer débit probable": calcul comme partie collective quel que soit Y
                Select Case If(ChkbDebProbEF.Checked, Double.MaxValue, Tot_coef_utilisation)
                    Case Is <= 15
                        LblCalDiam.Visible = True
                        LblDiamEF.Visible = True
                        Lblmm.Visible = True
                        lblDebitEFSPond.Text = "S.O."
                        ' A Y of exactly 15 also lands in this case, so the "< 15" wording covers
                        ' 15 as well.
                        LblDebEFPond.Text = "Y = " & Tot_coef_utilisation.ToString("#0.00") & " < 15 - Pas de débit calculé - Détermination directe du diamètre de la canalisation"
                        ' Diam_Exutoire returns metres, so the result is multiplied by 1000 to
                        ' give mm. With the lave-main example, Y = 5 gives (10 + 34)/3 ≈ 14.67 mm,
                        ' shown as 14.7.
                        LblDiamEF.Text = (Diam_Exutoire(Tot_coef_utilisation) * 1000).ToString("#0.0")

                        ' The note repeats the form's figures with the same call and the same
                        ' number formats.
                        rtf.WriteString("Nombre d'appareils: " & j.ToString("#"))
                        rtf.NewLine()
                        rtf.WriteString("Y = " & Tot_coef_utilisation.ToString("#0.00") & " < 15 - Pas de débit calculé - Détermination directe du diamètre de la canalisation")
                        rtf.NewLine()
                        rtf.WriteString("Diamètre minimal intérieur: " & (Diam_Exutoire(Tot_coef_utilisation) * 1000).ToString("#0.0") & " mm")
                        rtf.NewLine()
                    Case Is > 15
                        LblCalDiam.Visible = False
                        LblDiamEF.Visible = False
                        Lblmm.Visible = False
                        ' Y is written out before the next line reuses Tot_coef_utilisation for
                        ' the simultaneity coefficient, so this order must be kept.
                        rtf.WriteString(" Y = " & Tot_coef_utilisation.ToString("#0.00") & " > 15 - Calcul du débit probable comme partie collective")
                        rtf.NewLine()
                        ' The coefficient is correction × 0.8 / √(j − 1). j is at least 2 here, so
                        ' the divisor is never zero. For example, the 8 taps above with correction
                        ' 1 give 0.8 / √7 ≈ 0.302.
                        Tot_coef_utilisation = Coef_simult * 0.8 / (j - 1) ^ 0.5
                        LblDebEFPond.Text = "(L/s) - Y = " & Tot_coef_utilisation.ToString("#0.000") & " - Calcul du débit probable comme partie collective"
                        ' The probable flow is the coefficient times the gross flow: 0.302 × 2.64
                        ' L/s ≈ 0.80 L/s for the tap example.
                        DebitPond = Tot_coef_utilisation * TotDebit
                        lblDebitEFSPond.Text = DebitPond.ToString("#,##0.00")
                        ' No diameter is given in this branch. The note refers the choice to the
                        ' permitted velocity in the section instead.
                        LblDiamEF.Text = " "

                        rtf.WriteString("Nombre d'appareils: " & j.ToString("#"))
                        rtf.NewLine()
                        rtf.WriteString("Débit probable: " & DebitPond.ToString("#,##0.00") & " L/s - Y = " & Tot_coef_utilisation.ToString("#0.000") & "  - Calcul conduit comme partie collective")
                        rtf.NewLine()
                        rtf.WriteString("Diamètre minimal intérieur: A déterminer suivant la vitesse limite autorisée dans le tronçon")
                        rtf.NewLine()
                End Select
        End Select

        ' The name is built from the cleaned timestamp. A later run whose timestamp text is
        ' identical overwrites this file, since WriteAllText replaces an existing file.
        Fichier_NotedeCalcul = "Ndc_EFdistrib_" + Mise_en_Forme(Now()) + ".rtf"
        ' Generate runs before the StringWriter is read, and the string read afterwards is what
        ' goes to disk.
        rtf.Generate()
        Dim strrtf As String = target.ToString()
        ' Aff.msgResult serves as the output folder. The full path stays in the field so the edit
        ' buttons can open this note.
        Fichier_NotedeCalcul = Aff.msgResult + "\" + Fichier_NotedeCalcul
        IO.File.WriteAllText(Fichier_NotedeCalcul, strrtf)
    End Sub

    ''' <summary>
    ''' Selecting the hotel option enables its coefficient box and moves the cursor into it. Leaving
    ''' the option clears and disables the box, so a value typed for one option is gone once another
    ''' is chosen.
    ''' </summary>
    Private Sub RbtnCoefHotel_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RbtnCoefHotel.CheckedChanged
        If RbtnCoefHotel.Checked = True Then
            TxtCoefCorrectHotel.Enabled = True
            TxtCoefCorrectHotel.Focus()
        Else
            TxtCoefCorrectHotel.Text = ""
            TxtCoefCorrectHotel.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' The school option follows the same enable-and-focus, or clear-and-disable, rule as the hotel
    ''' option.
    ''' </summary>
    Private Sub RbtnCoefEcole_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RbtnCoefEcole.CheckedChanged
        If RbtnCoefEcole.Checked = True Then
            TxtCoefCorrectEcole.Enabled = True
            TxtCoefCorrectEcole.Focus()
        Else
            TxtCoefCorrectEcole.Text = ""
            TxtCoefCorrectEcole.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' FichierAide is assigned before the help form is shown. This button uses 7, while the
    ''' hot-water help button uses 8.
    ''' </summary>
    Private Sub BtnHlpEFSDebProb_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnHlpEFSDebProb.Click
        Dim F_Aide As New frmAide
        FichierAide = 7
        F_Aide.Show()
    End Sub

    ''' <summary>
    ''' Opens the flow–velocity form without waiting. Clearing the local reference does not close
    ''' it, because a shown form stays open until the user closes it.
    ''' </summary>
    Private Sub BtnEFdebit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnEFdebit.Click
        Dim F_debit_vitesse As New frmDebitVitesse
        F_debit_vitesse.Show()
        F_debit_vitesse = Nothing
    End Sub

    ''' <summary>
    ''' Replaces slashes, spaces and colons with underscores in three passes that reuse the two
    ''' variables. For example, "a/b c:d" becomes "a_b_c_d". Callers pass a Date, which arrives
    ''' already converted to text.
    ''' </summary>
    Private Function Mise_en_Forme(ByVal Chaine As String) As String
        Dim Resultat As String
        Resultat = Replace(Chaine, "/", "_")
        Chaine = Replace(Resultat, " ", "_")
        Resultat = Replace(Chaine, ":", "_")
        Return Resultat
    End Function

    ''' <summary>
    ''' The hot-water work is done in Calcul_EC, and this button only calls it.
    ''' </summary>
    Private Sub BtnCalculEC_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnCalculEC.Click
        Calcul_EC()
    End Sub

    ''' <summary>
    ''' Hot-water counterpart of BtnCalcul_Click, with the same steps, branches and coefficient
    ''' formula. The gross flow here sums app_coef_simult_Y instead of app_Debit, and the
    ''' single-unit diameter comes from app_diametre_EC.
    ''' </summary>
    Private Sub Calcul_EC()
        ' The tables here run from 0 to 24, so there is no index 25. Indexes 20 and 21 are never
        ' filled, and their counts stay 0, so they are never listed.
        Dim NbreAp(0 To 24) As Integer
        Dim j, i As Integer
        Dim TotDebit As Double
        Dim DebitPond As Double
        Dim app_Debit(0 To 24), app_coef_simult_Y(0 To 24), app_diametre(0 To 24), app_diametre_EC(0 To 24), app_coef_utilisation(0 To 24) As Double
        Dim app_lib(0 To 24) As String
        Dim Texte As String = String.Empty

        app_lib(0) = "Autre - Divers 1"
        app_Debit(0) = 0
        app_coef_simult_Y(0) = 0
        app_diametre(0) = 0
        app_diametre_EC(0) = 0
        app_coef_utilisation(0) = 0.5

        Dim EvierECF As New Evier
        app_lib(1) = "Evier - Timbre d'office - Kitchenette"
        app_Debit(1) = EvierECF.Q_EF
        app_coef_simult_Y(1) = EvierECF.Q_EF
        app_diametre(1) = EvierECF.Ø_int
        app_diametre_EC(1) = EvierECF.Ø_int
        app_coef_utilisation(1) = EvierECF.Y_app

        Dim LavaboECf As New Lavabo
        app_lib(2) = "Lavabo ou vasque"
        app_Debit(2) = LavaboECf.Q_EF
        app_coef_simult_Y(2) = LavaboECf.Q_EC
        app_diametre(2) = LavaboECf.Ø_int
        app_diametre_EC(2) = LavaboECf.Ø_int
        app_coef_utilisation(2) = LavaboECf.Y_app

        Dim BaignoireECf As New Baignoire
        app_lib(3) = "Baignoire"
        app_Debit(3) = BaignoireECf.Q_EF
        app_coef_simult_Y(3) = BaignoireECf.Q_EC
        app_diametre(3) = BaignoireECf.Ø_int
        app_diametre_EC(3) = BaignoireECf.Ø_int
        app_coef_utilisation(3) = BaignoireECf.Y_app

        Dim DoucheECf As New Douche
        app_lib(4) = "Douche"
        app_Debit(4) = DoucheECf.Q_EF
        app_coef_simult_Y(4) = DoucheECf.Q_EC
        app_diametre(4) = DoucheECf.Ø_int
        app_diametre_EC(4) = DoucheECf.Ø_int
        app_coef_utilisation(4) = DoucheECf.Y_app

        Dim WC_ReservoirECf As New WC_Reservoir
        app_lib(5) = "WC avec réservoir de chasse à usage individuel"
        app_Debit(5) = WC_ReservoirECf.Q_EF
        app_coef_simult_Y(5) = 0
        app_diametre(5) = WC_ReservoirECf.Ø_int
        app_diametre_EC(5) = 0
        app_coef_utilisation(5) = WC_ReservoirECf.Y_app

        app_lib(6) = "WC avec robinet de chasse"
        app_Debit(6) = 1.5
        app_coef_simult_Y(6) = 0
        app_diametre(6) = 100
        app_diametre_EC(6) = 0
        app_coef_utilisation(6) = 1

        app_lib(7) = "Lave-main"
        app_Debit(7) = 0.1
        app_coef_simult_Y(7) = 0.1
        app_diametre(7) = 10
        app_diametre_EC(7) = 10
        app_coef_utilisation(7) = 0.5

        app_lib(8) = "Lave-bassin"
        app_Debit(8) = 0.33
        app_coef_simult_Y(8) = 0.33
        app_diametre(8) = 13
        app_diametre_EC(8) = 13
        app_coef_utilisation(8) = 0.5

        app_lib(9) = "Lavabo de soin ou auge"
        app_Debit(9) = 0.2
        app_coef_simult_Y(9) = 0.2
        app_diametre(9) = 10
        app_diametre_EC(9) = 10
        app_coef_utilisation(9) = 0.5

        app_lib(10) = "Vidoir hôpital"
        app_Debit(10) = 0.33
        app_coef_simult_Y(10) = 0
        app_diametre(10) = 13
        app_diametre_EC(10) = 0
        app_coef_utilisation(10) = 0.5

        app_lib(11) = "Vidoir mural"
        app_Debit(11) = 0.2
        app_coef_simult_Y(11) = 0.2
        app_diametre(11) = 10
        app_diametre_EC(11) = 10
        app_coef_utilisation(11) = 0.5

        app_lib(12) = "Poste dialyse"
        app_Debit(12) = 0.2
        app_coef_simult_Y(12) = 0.2
        app_diametre(12) = 10
        app_diametre_EC(12) = 10
        app_coef_utilisation(12) = 0.5

        app_lib(13) = "Fontaine réfrigérée"
        app_Debit(13) = 0.1
        app_coef_simult_Y(13) = 0
        app_diametre(13) = 10
        app_diametre_EC(13) = 0
        app_coef_utilisation(13) = 0.5

        app_lib(14) = "Distributeur de boisson"
        app_Debit(14) = 0.1
        app_coef_simult_Y(14) = 0
        app_diametre(14) = 10
        app_diametre_EC(14) = 0
        app_coef_utilisation(14) = 0.5

        Dim Lavabo_CollectifECf As New Lavabo_Collectif
        app_lib(15) = "Lavabo collectif (par jet)"
        app_Debit(15) = Lavabo_CollectifECf.Q_EF
        app_coef_simult_Y(15) = Lavabo_CollectifECf.Q_EC
        app_diametre(15) = Lavabo_CollectifECf.Ø_int
        app_diametre_EC(15) = Lavabo_CollectifECf.Ø_int
        app_coef_utilisation(15) = Lavabo_CollectifECf.Y_app

        Dim BidetECf As New Bidet
        app_lib(16) = "Bidet"
        app_Debit(16) = BidetECf.Q_EF
        app_coef_simult_Y(16) = BidetECf.Q_EC
        app_diametre(16) = BidetECf.Ø_int
        app_diametre_EC(16) = BidetECf.Ø_int
        app_coef_utilisation(16) = BidetECf.Y_app

        app_lib(17) = "Poste d'eau robinet 1/2"
        app_Debit(17) = 0.33
        app_coef_simult_Y(17) = 0
        app_diametre(17) = 12
        app_diametre_EC(17) = 0
        app_coef_utilisation(17) = 2

        app_lib(18) = "Poste d'eau robinet 3/4"
        app_Debit(18) = 0.42
        app_coef_simult_Y(18) = 0
        app_diametre(18) = 13
        app_diametre_EC(18) = 0
        app_coef_utilisation(18) = 2

        app_lib(19) = "Autre - Divers 2"
        app_Debit(19) = 0.1
        app_coef_simult_Y(19) = 0
        app_diametre(19) = 10
        app_diametre_EC(19) = 10
        app_coef_utilisation(19) = 0.5

        app_lib(22) = "Bac à laver"
        app_Debit(22) = 0.33
        app_coef_simult_Y(22) = 0
        app_diametre(22) = 13
        app_diametre_EC(22) = 0
        app_coef_utilisation(22) = 2

        Dim Lave_LingeECF As New Lave_Linge
        app_lib(23) = "Machine à laver le linge"
        app_Debit(23) = Lave_LingeECF.Q_EF
        app_coef_simult_Y(23) = Lave_LingeECF.Q_EC
        app_diametre(23) = Lave_LingeECF.Ø_int
        app_diametre_EC(23) = Lave_LingeECF.Ø_int
        app_coef_utilisation(23) = Lave_LingeECF.Y_app

        Dim Lave_VaisselleECF As New Lave_Vaisselle
        app_lib(24) = "Machine à laver la vaisselle"
        app_Debit(24) = Lave_VaisselleECF.Q_EF
        app_coef_simult_Y(24) = Lave_VaisselleECF.Q_EC
        app_diametre(24) = Lave_VaisselleECF.Ø_int
        app_diametre_EC(24) = Lave_VaisselleECF.Ø_int
        app_coef_utilisation(24) = Lave_VaisselleECF.Y_app

        For i = 0 To 24
            NbreAp(i) = 0
        Next i

        ' Only 17 types have a hot-water control. Indexes 0, 5, 6, 10, 11 and 13 keep a count of 0
        ' even though their table entries are filled.
        NbreAp(1) = NudEvierEC.Value
        NbreAp(2) = NudLavaboEC.Value
        NbreAp(3) = NudBaignoireEC.Value
        NbreAp(4) = NudDoucheEC.Value
        NbreAp(7) = NudLavemainEC.Value
        NbreAp(8) = NudLavebassinEC.Value
        NbreAp(9) = NudAugeEC.Value
        NbreAp(12) = NudDialyseEC.Value
        NbreAp(14) = NudBoissonEC.Value
        NbreAp(15) = NudLavaboCollEC.Value
        NbreAp(16) = NudBidetEC.Value
        NbreAp(17) = NudPoste12EC.Value
        NbreAp(18) = NudPoste34EC.Value
        NbreAp(19) = NudAutreEC.Value
        NbreAp(22) = NudBacEC.Value
        NbreAp(23) = NudLingeEC.Value
        NbreAp(24) = NudVaisselleEC.Value

        Dim target As New System.IO.StringWriter()
        Dim rtf As New To_Rtf.RtfAnsiTextWriter(target, New Font(FontFamily.GenericSerif, 12, FontStyle.Regular))
        rtf.Bold = True
        rtf.FontSize = 16
        rtf.Underline = True
        rtf.WriteString("Note de calcul distribution eau chaude sanitaire")
        rtf.NewLine()
        rtf.Bold = False
        rtf.FontSize = 10
        rtf.Underline = False

        rtf.NewParagraph()
        rtf.WriteString("Note de calcul du : ")
        Texte = Mise_en_Forme(Now())
        rtf.WriteString(Texte)
        rtf.NewLine()
        rtf.WriteString("Rédacteur : " + Aff.Redacteur)
        rtf.NewLine()
        rtf.WriteString("Chantier : " + Aff.Chantier)
        rtf.NewLine()
        rtf.WriteString("Logiciel : Calculette Plomberie version 3.0  2014 - 2018")
        rtf.NewLine()
        rtf.NewLine()
        rtf.FontSize = 12
        rtf.Bold = True
        rtf.Underline = True
        rtf.WriteString("1 - Rappel des hypothèses")
        rtf.Bold = False
        rtf.FontSize = 10
        rtf.Underline = False
        rtf.NewLine()
        rtf.NewLine()
        rtf.WriteString("Codes de calculs:")
        rtf.NewLine()
        rtf.WriteString("-  Débits suivant DTU 60.11 d'octobre 1988")
        rtf.NewLine()
        rtf.WriteString("-  Coefficients de simultanéité suivant DTU ")
        ' The coefficient is read as for cold water, with the same message and early exit. On
        ' failure nothing is saved, and Fichier_NotedeCalcul keeps the previous path.
        Dim Coef_simult_EC As Double
        Try
            If Me.RbtnCoefHabitationEC.Checked = True Then
                Coef_simult_EC = 1
            ElseIf RbtnCoefEcoleEC.Checked = True Then
                Coef_simult_EC = CDbl(TxtCoefCorrectEcoleEC.Text)
            ElseIf RbtnCoefHotelEC.Checked = True Then
                Coef_simult_EC = CDbl(TxtCoefCorrectHotelEC.Text)
            End If
        Catch ex As Exception
            MessageBox.Show("Coefficient de correction invalide", Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End Try
        If Coef_simult_EC = 1 Then
            rtf.WriteString("sans coefficient de correction (= 1).")
            rtf.NewLine()
        Else
            rtf.WriteString("avec coefficient de correction pris égal à " & Coef_simult_EC.ToString("0.00"))
            rtf.NewLine()
        End If
        rtf.WriteString("-  Appareils sanitaires concernés: ")
        rtf.NewLine()
        ' Y for hot water is accumulated with the same usage coefficients as for cold water.
        Dim Coef_simult_Y_EC As Double = 0
        For i = 0 To 24
            ' The hot-water gross flow uses app_coef_simult_Y, which holds Q_EC for most
            ' class-backed types and 0 for types without a hot supply. For example, 3 lave-bassins
            ' give 3 × 0.33 = 0.99 L/s and, with Y = 1.5 and j = 3, a direct diameter of 12 mm.
            TotDebit = TotDebit + NbreAp(i) * app_coef_simult_Y(i)
            Coef_simult_Y_EC = Coef_simult_Y_EC + NbreAp(i) * app_coef_utilisation(i)
            j = j + NbreAp(i)
            If NbreAp(i) > 0.1 Then
                ' With the "#" format, a hot-water diameter of 0 gives an empty string. A lone
                ' unit of such a type, for example Bac à laver, therefore displays no number.
                Texte = app_diametre_EC(i).ToString("#")
                rtf.WriteString(app_lib(i) & " - Nombre: " & NbreAp(i).ToString)
                rtf.NewLine()
            End If
        Next i

        rtf.NewLine()
        rtf.FontSize = 12
        rtf.Bold = True
        rtf.Underline = True
        rtf.WriteString("2 - Calcul")
        rtf.Bold = False
        rtf.FontSize = 10
        rtf.Underline = False
        rtf.NewLine()
        rtf.NewLine()
        ' The gross hot-water flow goes to LblEC and to the note before branching.
        LblEC.Text = TotDebit.ToString("#,##0.00")
        rtf.WriteString("Débit brut: " & TotDebit.ToString("#,##0.00") & " L/s")
        rtf.NewLine()
        Select Case j
            Case 0
                LblCalDiamEC.Visible = False
                LblDiamEC.Visible = False
                LblmmEC.Visible = False
                LblECPond.Text = "S.O."
                LblDebECPond.Text = " "
                LblDiamEC.Text = " "
                rtf.WriteString("Aucun appareil renseigné!")
                rtf.NewLine()
            Case 1
                LblCalDiamEC.Visible = True
                LblDiamEC.Visible = True
                LblmmEC.Visible = True
                LblECPond.Text = "S.O."
                LblDebECPond.Text = "Détermination directe du diamètre de la canalisation suivant valeur DTU"

                LblDiamEC.Text = Texte
                rtf.WriteString("Détermination directe du diamètre de la canalisation suivant valeur DTU")
                rtf.NewLine()
                rtf.WriteString("Diamètre minimal intérieur: " & Texte & " mm")
                rtf.NewLine()
            Case Is > 1
                ' A checked ChkbDebProbEC replaces Y with Double.MaxValue, which forces the
                ' probable-flow branch whatever the mix of appliances.
                Select Case If(ChkbDebProbEC.Checked, Double.MaxValue, Coef_simult_Y_EC)
                    Case Is <= 15
                        LblCalDiamEC.Visible = True
                        LblDiamEC.Visible = True
                        LblmmEC.Visible = True
                        LblECPond.Text = "S.O."
                        ' The "##.00" format drops the leading zero on the form, so 0.50 shows as
                        ' .50, while the note uses "#0.00".
                        LblDebECPond.Text = "Y = " & Coef_simult_Y_EC.ToString("##.00") & " < 15 - Pas de débit calculé - Détermination directe du diamètre de la canalisation"
                        LblDiamEC.Text = (Diam_Exutoire(Coef_simult_Y_EC) * 1000).ToString("##0.0")

                        rtf.WriteString("Nombre d'appareils: " & j.ToString("#"))
                        rtf.NewLine()
                        rtf.WriteString("Y = " & Coef_simult_Y_EC.ToString("#0.00") & " < 15 - Pas de débit calculé - Détermination directe du diamètre de la canalisation")
                        rtf.NewLine()
                        rtf.WriteString("Diamètre minimal intérieur: " & (Diam_Exutoire(Coef_simult_Y_EC) * 1000).ToString("#0.0") & " mm")
                        rtf.NewLine()
                    Case Is > 15
                        LblCalDiamEC.Visible = True
                        LblDiamEC.Visible = True
                        LblmmEC.Visible = True
                        ' Y is printed before Coef_simult_Y_EC is overwritten with the
                        ' simultaneity coefficient two lines below.
                        rtf.WriteString(" Y = " & Coef_simult_Y_EC.ToString("#0.00") & " > 15 - Calcul du débit probable comme partie collective")
                        rtf.NewLine()
                        ' For example, 5 units with correction 1 give 0.8 / √4 = 0.40.
                        Coef_simult_Y_EC = Coef_simult_EC * 0.8 / (j - 1) ^ 0.5
                        LblDebECPond.Text = "(L/s) - Y = " & Coef_simult_Y_EC.ToString("#0.00") & " - Calcul du débit probable comme partie collective"
                        ' With 0.40 and a gross flow of 0.99 L/s, the probable flow is 0.396,
                        ' shown as 0.40 L/s.
                        DebitPond = Coef_simult_Y_EC * TotDebit
                        LblECPond.Text = DebitPond.ToString("#,##0.00")
                        ' This assignment replaces the label text set three lines above, so only
                        ' this wording, with three decimals, is displayed.
                        LblDebECPond.Text = "(L/s) - Y = " & Coef_simult_Y_EC.ToString("##.000") & " > 15 - Calcul du débit probable comme partie collective"
                        LblDiamEC.Text = ""

                        rtf.WriteString("Nombre d'appareils: " & j.ToString("#"))
                        rtf.NewLine()
                        rtf.WriteString("Débit probable: " & DebitPond.ToString("#,##0.00") & " L/s - Y = " & Coef_simult_Y_EC.ToString("#0.000") & "  - Calcul conduit comme partie collective")
                        rtf.NewLine()
                        rtf.WriteString("Diamètre minimal intérieur: A déterminer suivant la vitesse limite autorisée dans le tronçon")
                        rtf.NewLine()
                End Select
        End Select

        ' Naming and saving follow the cold-water routine with the Ndc_ECdistrib_ prefix. From
        ' here on, both edit buttons open the hot-water note.
        Fichier_NotedeCalcul = "Ndc_ECdistrib_" + Mise_en_Forme(Now()) + ".rtf"
        rtf.Generate()
        Dim strrtf As String = target.ToString()
        Fichier_NotedeCalcul = Aff.msgResult + "\" + Fichier_NotedeCalcul
        IO.File.WriteAllText(Fichier_NotedeCalcul, strrtf)

    End Sub

    ''' <summary>
    ''' The hot-water hotel option enables or clears its own box, independently of the cold-water
    ''' options.
    ''' </summary>
    Private Sub RbtnCoefHotelEC_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RbtnCoefHotelEC.CheckedChanged
        If RbtnCoefHotelEC.Checked = True Then
            TxtCoefCorrectHotelEC.Enabled = True
            TxtCoefCorrectHotelEC.Focus()
        Else
            TxtCoefCorrectHotelEC.Text = ""
            TxtCoefCorrectHotelEC.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' The hot-water school option follows the same enable-and-focus, or clear-and-disable, rule.
    ''' </summary>
    Private Sub RbtnCoefEcoleEC_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RbtnCoefEcoleEC.CheckedChanged
        If RbtnCoefEcoleEC.Checked = True Then
            TxtCoefCorrectEcoleEC.Enabled = True
            TxtCoefCorrectEcoleEC.Focus()
        Else
            TxtCoefCorrectEcoleEC.Text = ""
            TxtCoefCorrectEcoleEC.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Same as the cold-water help button, but it assigns 8 to FichierAide.
    ''' </summary>
    Private Sub BtnHlpECSDebProb_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnHlpECSDebProb.Click
        Dim F_Aide As New frmAide
        FichierAide = 8
        F_Aide.Show()
    End Sub

    ''' <summary>
    ''' Opens another flow–velocity form, exactly as the cold-water button does.
    ''' </summary>
    Private Sub BtnECDebit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnECDebit.Click
        Dim F_debit_vitesse As New frmDebitVitesse
        F_debit_vitesse.Show()
        F_debit_vitesse = Nothing
    End Sub

    ''' <summary>
    ''' Minimum inner diameter, in metres, for a usage total Y. Up to 2.5 gives 12 mm, up to 3.5
    ''' gives 13 mm and up to 4.5 gives 14 mm. Up to 13 it follows the line (2Y + 34)/3 mm, e.g. Y =
    ''' 13 gives 20 mm. Up to 14 it is 20 mm plus 1 mm per unit above 13, and above 14 it is 21 mm.
    ''' Callers only pass Y ≤ 15.
    ''' </summary>
    Private Function Diam_Exutoire(ByVal tot As Double) As Double
        Select Case tot
            Case Is <= 2.5
                Return 0.012
            Case Is <= 3.5
                Return 0.013
            Case Is <= 4.5
                Return 0.014
            Case Is <= 13
                ' The bands above 4.5 join up: at Y = 13 this line gives 20 mm, and the next band
                ' starts from 20 mm.
                Return (tot * 2 / 3 + 34 / 3) / 1000
            Case Is <= 14
                ' For example, Y = 13.5 gives 20.5 mm. At Y = 14 this reaches 21 mm, the value
                ' returned for everything above.
                Return (0.02 + 0.001 * (tot - 13))
            Case Else
                Return 0.021
        End Select
    End Function

    ''' <summary>
    ''' Opens the note whose path is in Fichier_NotedeCalcul, which is the cold- or hot-water note
    ''' depending on which calculation saved last. Aff.Editeur picks the viewer: 1 is the editor
    ''' form, 2 is WordPad and 3 is the shell. Any other value does nothing.
    ''' </summary>
    Private Sub BtnECSEdit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnECSEdit.Click
        Try
            Select Case Aff.Editeur
                Case 1
                    Dim thefrmEdit As New Editeur.frmEdit
                    thefrmEdit.Affichage_frmEdit(Fichier_NotedeCalcul)
                Case 2
                    Dim psi As New System.Diagnostics.ProcessStartInfo("wordpad.exe")
                    psi.WindowStyle = ProcessWindowStyle.Normal
                    ' The quotes keep a path containing spaces as a single argument.
                    psi.Arguments = """" & Fichier_NotedeCalcul & """"
                    Process.Start(psi)
                Case 3
                    Dim psi As New System.Diagnostics.ProcessStartInfo("word.exe")
                    psi.WindowStyle = ProcessWindowStyle.Normal
                    psi.Arguments = Fichier_NotedeCalcul
                    ' Process.Start receives the file path itself, so the shell opens the note
                    ' with the program registered for its extension.
                    Process.Start(psi.Arguments)
            End Select
        Catch ex As Exception
            ' Any exception from opening the note is caught and shown with its message and stack
            ' trace, so the form stays open.
            Dim message As String
            message = "Impossible d'afficher la note de calcul" & _
            System.Environment.NewLine & _
            "Exception: " & ex.Message & ex.StackTrace
            MessageBox.Show(message, Me.Text, MessageBoxButtons.OK, _
                            MessageBoxIcon.Exclamation)
        End Try
    End Sub

    ''' <summary>
    ''' Identical to BtnECSEdit_Click: both buttons open the same stored path, whichever calculation
    ''' produced it.
    ''' </summary>
    Private Sub BtnEFEdit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnEFEdit.Click
        Try
            Select Case Aff.Editeur
                Case 1
                    Dim thefrmEdit As New Editeur.frmEdit
                    thefrmEdit.Affichage_frmEdit(Fichier_NotedeCalcul)
                Case 2
                    Dim psi As New System.Diagnostics.ProcessStartInfo("wordpad.exe")
                    psi.WindowStyle = ProcessWindowStyle.Normal
                    psi.Arguments = """" & Fichier_NotedeCalcul & """"
                    Process.Start(psi)
                Case 3
                    Dim psi As New System.Diagnostics.ProcessStartInfo("word.exe")
                    psi.WindowStyle = ProcessWindowStyle.Normal
                    psi.Arguments = Fichier_NotedeCalcul
                    Process.Start(psi.Arguments)
            End Select
        Catch ex As Exception
            Dim message As String
            message = "Impossible d'afficher la note de calcul" & _
            System.Environment.NewLine & _
            "Exception: " & ex.Message & ex.StackTrace
            MessageBox.Show(message, Me.Text, MessageBoxButtons.OK, _
                            MessageBoxIcon.Exclamation)
        End Try
    End Sub

End Class
