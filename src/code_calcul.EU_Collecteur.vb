' Builds an RTF calculation note that sizes a drainage collector and computes its minimum diameter
' and flow velocity. Calcul_Collecteur_EU adds up the flows of the listed fixtures and applies a
' simultaneity coefficient. For a combined system it also adds the rainwater flow. It then calls
' one of two bisection solvers, Calcul_Collecteur_Unitaire or Calcul_Collecteur_Separatif: once
' for an imposed slope, stored in slot 0 of the result arrays, or five times for 1% to 5%, stored
' in slots 1 to 5. Each solver rounds its diameter up to the next millimetre and reports failure
' through a negative f_a. libel_diametre_PVC turns each diameter into a PVC tube label for the
' results table, and the note is saved under Aff.msgResult.
Imports System.IO
Imports To_Rtf

Partial Module code_calcul

    ''' <summary>
    ''' Diam_Col and V_col receive metres and m/s: at index 0 when Pente_Impose is true, otherwise
    ''' at indices 1 to 5, so in that case the caller's arrays need an upper bound of at least 5.
    ''' Debit comes back in L/s. Verif is only ever set to False here, on too few fixtures or a
    ''' solver failure; on success it keeps the caller's value. On the normal save note_de_calcul
    ''' receives a full path, but on solver-failure saves it receives only a file name.
    ''' </summary>
    Public Sub Calcul_Collecteur_EU(ByVal Nb_lavabo As Integer,
                            ByVal Nb_Baignoire As Integer,
                            ByVal Nb_Douche As Integer,
                            ByVal Nb_WCdirect As Integer,
                            ByVal Nb_WCsiphon As Integer,
                            ByVal Nb_bidet As Integer,
                            ByVal Nb_Bonde As Integer,
                            ByVal Nb_Bac As Integer,
                            ByVal Nb_Urinoir As Integer,
                            ByVal Nb_urinoirSiphon As Integer,
                            ByVal Nb_MalLinge As Integer,
                            ByVal Nb_MalVaisselle As Integer,
                            ByVal Nb_Evier As Integer,
                            ByVal Nb_lavaboColl As Integer,
                            ByVal DebEP As Double,
                            ByVal Unitaire As Boolean,
                            ByVal Pente_Impose As Boolean,
                            ByVal PenteCollecteur As Double,
                            ByRef Diam_Col() As Double,
                            ByRef Debit As Double,
                            ByRef V_col() As Double,
                            ByVal Editeur As Boolean,
                            ByRef note_de_calcul As String,
                            ByRef Verif As Boolean)

        Dim nom_fichier As String = String.Empty

        'initialisation du générateur de fichier
        Dim sw As New StringWriter()
        ' RT writes RTF into the in-memory StringWriter sw. Every save below calls RT.Generate
        ' before reading sw.ToString and writing the result to disk.
        Dim RT As New To_Rtf.RtfAnsiTextWriter(sw, _
        New Font(FontFamily.GenericSerif, 12, FontStyle.Regular))
        RT.Bold = True
        RT.FontSize = 16
        RT.Underline = True
        If Not Unitaire Then
            RT.WriteString("Note de calcul de dimensionnement du collecteur des évacuations EU/EV")
        Else
            RT.WriteString("Note de calcul de dimensionnement du collecteur des évacuations EU/EV/EP")
        End If
        RT.NewLine()
        RT.Bold = False
        RT.FontSize = 10
        RT.Underline = False
        RT.NewParagraph()
        RT.WriteString("Note de calcul du : ")
        ' nom_fichier only holds the formatted current date for the header line; it is never used
        ' as a file name.
        nom_fichier = Mise_en_Forme(Date.Now)
        RT.WriteString(nom_fichier)
        RT.NewLine()
        RT.WriteString("Rédacteur : " + Aff.Redacteur)
        RT.NewLine()
        RT.WriteString("Chantier : " + Aff.Chantier)
        RT.NewLine()
        RT.WriteString("Logiciel : Calculette Plomberie version " + My.Application.Info.Version.ToString)
        RT.NewLine()
        RT.NewLine()

        RT.FontSize = 12
        RT.Bold = True
        RT.Underline = True
        RT.WriteString("1 - Rappel des hypothèses")
        RT.Bold = False
        RT.FontSize = 10
        RT.Underline = False
        RT.NewLine()
        RT.NewLine()
        RT.WriteString("Code de calculs: suivant chapitre 3,3 - Partie I - DTU 60.11 - Octobre 1988")
        RT.NewLine()
        RT.NewLine()

        'Pente du collecteur
        If Not Pente_Impose Then
            Dim num_tableau As Integer
            If Not Unitaire Then
                num_tableau = 6
            Else
                num_tableau = 7
            End If

            RT.WriteString("Pas de pente de collecteur imposée. Le calcul sera établi pour les valeurs " & _
            "1%, 2%, 3%, 4% et 5% pour permettre de comparer les résultats avec les valeurs du tableau " & _
            num_tableau.ToString & " de la partie 1 du DTU 60.11.")
            RT.NewLine()
            ' With no imposed slope the value is set to 1 cm/m. After the division by 100 further
            ' down it fills slot 0 of Tab_Pente, which the five-slope loops never read because
            ' they start at index 1.
            PenteCollecteur = 1
        Else
            RT.WriteString("Pente du collecteur imposée: " + PenteCollecteur.ToString("#0.00") + " cm/m (= %)")
            RT.NewLine()
        End If

        RT.NewLine()
        If Not Unitaire Then
            RT.WriteString("Collecteur faisant partie d'un système séparatif:")
            RT.NewLine()
            RT.WriteString(" - Calcul établi suivant la formule de Bazin")
            RT.NewLine()
            RT.WriteString(" - coefficient de frottement = 0,16")
            RT.NewLine()
            RT.WriteString(" - Hauteur d'eau maximale normale dans le collecteur = moitié du diamètre")
            RT.NewLine()
        Else
            RT.WriteString("Collecteur faisant partie d'un système unitaire:")
            RT.NewLine()
            RT.WriteString(" - Calcul établi suivant la formule de Bazin")
            RT.NewLine()
            RT.WriteString(" - coefficient de frottement = 0,16")
            RT.NewLine()
            RT.WriteString(" - Hauteur d'eau maximale normale dans le collecteur = 7/10 du diamètre")
            RT.NewLine()
            RT.WriteString(" - Prise en compte de l'évacuation des euax pluviales: débit supplémantaire = " + (DebEP * 1000).ToString("##0.00") + " L/s")
            RT.NewLine()
        End If


        'Liste des appareils évacués
        RT.NewLine()
        RT.WriteString("Appareils évacués:")
        RT.NewLine()
        ' Flows are accumulated in m³/s: each per-fixture rate in L/s is divided by 1000, and
        ' every printout multiplies back by 1000. Example: 2 lavabos and 1 WC à chasse directe
        ' give 2*0.75 + 1.5 = 3.00 L/s, i.e. 0.003 m³/s, with Nb_app = 3.
        Dim Som_debit As Double = 0         'Somme des débits élémentaires de chaque appareil en domestique ou autre (L/s)
        Dim Nb_app As Double = 0            'Nombre total d'appareil
        ' A zero or negative count fails the > 0.5 test and is left out of both the listing and
        ' the totals. This first block assigns rather than adds, which matches the zero start
        ' value.
        If Nb_lavabo > 0.5 Then
            RT.WriteString(" - lavabo: " + Nb_lavabo.ToString("#"))
            RT.NewLine()
            Som_debit = Nb_lavabo * 0.75 / 1000
            Nb_app = Nb_lavabo
        End If

        If Nb_Baignoire > 0.5 Then
            RT.WriteString(" - baignoire: " + Nb_Baignoire.ToString("#"))
            RT.NewLine()
            Som_debit += Nb_Baignoire * 1.2 / 1000
            Nb_app += Nb_Baignoire
        End If

        If Nb_Douche > 0.5 Then
            RT.WriteString(" - douche: " + Nb_Douche.ToString("#"))
            RT.NewLine()
            Som_debit += Nb_Douche * 0.5 / 1000
            Nb_app += Nb_Douche
        End If

        If Nb_WCdirect > 0.5 Then
            RT.WriteString(" - WC à chasse directe: " + Nb_WCdirect.ToString("#"))
            RT.NewLine()
            Som_debit += Nb_WCdirect * 1.5 / 1000
            Nb_app += Nb_WCdirect
        End If

        If Nb_WCsiphon > 0.5 Then
            RT.WriteString(" - WC à action siphonique: " + Nb_WCsiphon.ToString("#"))
            RT.NewLine()
            Som_debit += Nb_WCsiphon * 1.5 / 1000
            Nb_app += Nb_WCsiphon
        End If

        If Nb_bidet > 0.5 Then
            RT.WriteString(" - bidet: " + Nb_bidet.ToString("#"))
            RT.NewLine()
            Som_debit += Nb_bidet * 0.5 / 1000
            Nb_app += Nb_bidet
        End If

        If Nb_Bonde > 0.5 Then
            RT.WriteString(" - appareil avec bonde à grille: " + Nb_Bonde.ToString("#"))
            RT.NewLine()
            Som_debit += Nb_Bonde * 0.5 / 1000
            Nb_app += Nb_Bonde
        End If

        If Nb_Bac > 0.5 Then
            RT.WriteString(" - bac à laver: " + Nb_Bac.ToString("#"))
            RT.NewLine()
            Som_debit += Nb_Bac * 0.75 / 1000
            Nb_app += Nb_Bac
        End If

        If Nb_Urinoir > 0.5 Then
            RT.WriteString(" - urinoir - timbre d'office : " + Nb_Urinoir.ToString("#"))
            RT.NewLine()
            Som_debit += Nb_Urinoir * 0.5 / 1000
            Nb_app += Nb_Urinoir
        End If

        If Nb_urinoirSiphon > 0.5 Then
            RT.WriteString(" - urinoir à action siphonique: " + Nb_urinoirSiphon.ToString("#"))
            RT.NewLine()
            Som_debit += Nb_urinoirSiphon * 1 / 1000
            Nb_app += Nb_urinoirSiphon
        End If

        If Nb_MalLinge > 0.5 Then
            RT.WriteString(" - machine à laver le linge (domestique): " + Nb_MalLinge.ToString("#"))
            RT.NewLine()
            Som_debit += Nb_MalLinge * 0.65 / 1000
            Nb_app += Nb_MalLinge
        End If

        If Nb_MalVaisselle > 0.5 Then
            RT.WriteString(" - machine à laver la vaisselle (domestique): " + Nb_MalVaisselle.ToString("#"))
            RT.NewLine()
            Som_debit += Nb_MalVaisselle * 0.4 / 1000
            Nb_app += Nb_MalVaisselle
        End If

        If Nb_Evier > 0.5 Then
            RT.WriteString(" - évier: " + Nb_Evier.ToString("#"))
            RT.NewLine()
            Som_debit += Nb_Evier * 0.75 / 1000
            Nb_app += Nb_Evier
        End If

        If Nb_lavaboColl > 0.5 Then
            RT.WriteString(" - lavabo collectif (par jet): " + Nb_lavaboColl.ToString("#"))
            RT.NewLine()
            Som_debit += Nb_lavaboColl * 0.05 / 1000
            Nb_app += Nb_lavaboColl
        End If

        'Somme des débits ( l/s )
        RT.WriteString("Somme des débits individuels: " + (Som_debit * 1000).ToString("#,##0.00") + " L/s")
        RT.NewLine()

        'Total du nombre d'appareils
        RT.WriteString("Nombre total d'appareils évacués: " + Nb_app.ToString("#"))
        RT.NewLine()

        'Coef correcteur
        If Nb_app <= 1 Then
            MessageBox.Show("Erreur: nombre total d'appareils <= 1", "Module Calcul_Collecteur_EU", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Verif = False
            Exit Sub
        End If
        RT.WriteString("Coefficient correcteur de réseau: " + Reseau.Ycoef.ToString("#"))
        RT.NewLine()
        ' Simultaneity coefficient = Ycoef * 0.8 / sqrt(Nb_app - 1). With the example above
        ' (Nb_app = 3) it is Ycoef * 0.8 / 1.414 ≈ 0.566 * Ycoef, so the probable flow is about
        ' 1.70 * Ycoef L/s.
        Dim coef_correcteur = Reseau.Ycoef * 0.8 / ((Nb_app - 1) ^ 0.5)

        'Coefficient de simultanéité
        RT.WriteString("Coefficient de simultanéité y: " + coef_correcteur.ToString("0.000"))
        RT.NewLine()
        Dim Débit_Probable As Double = Som_debit * coef_correcteur
        RT.WriteString("Débit probable: " + (Débit_Probable * 1000).ToString("#,##0.00") + " L/s")
        RT.NewLine()
        RT.NewLine()


        RT.FontSize = 12
        RT.Bold = True
        RT.Underline = True
        RT.WriteString("2 - Diamètre intérieur du tuyau du collecteur")
        RT.Bold = False
        RT.FontSize = 10
        RT.Underline = False
        RT.NewLine()
        RT.NewLine()


        'Débit à évacuer
        If Not Unitaire Then
            Debit = Débit_Probable 'Débit en L/s
            RT.WriteString("Système séparatif")
            RT.NewLine()
            RT.WriteString("Débit à évacuer = " & (Debit * 1000).ToString("##0.00") & " L/s")
            RT.NewLine()
        Else
            ' In a combined system the rainwater flow DebEP is added before sizing. DebEP is also
            ' in m³/s, since it is printed times 1000 as L/s.
            Debit = Débit_Probable + DebEP
            RT.WriteString("Système unitaire")
            RT.NewLine()
            RT.WriteString("Débit à évacuer = " & (Debit * 1000).ToString("##0.00") & " L/s")
            RT.NewLine()
        End If

        'CALCUL DU DIAMETRE DU TUYAU (conversion des cm en m)
        PenteCollecteur = PenteCollecteur / 100

        ' From here on PenteCollecteur is a fraction (2 cm/m becomes 0.02), because the solvers
        ' take its square root directly; the table multiplies it back by 100. h_t receives each
        ' solver's status: negative when even the largest trial diameter cannot carry Debit, 1 on
        ' success.
        Dim k As Integer
        Dim h_t As Double       'hauteur d'eau normalede l'écoulement (mm)
        If Unitaire Then
            If Pente_Impose Then
                'Calcul pour une pente donnée
                k = 0
                ' The unitaire solver receives the Bazin coefficient 0.16 and the angle constant
                ' that fixes its section geometry. The imposed-slope result goes to slot 0.
                Calcul_Collecteur_Unitaire( _
                            0.16, _
                            PenteCollecteur, _
                            1.159279481, _
                            Debit, _
                            Diam_Col(k), _
                            h_t, _
                            V_col(k))
                ' On failure the partial note is still saved, whatever Editeur is, so the text
                ' written so far is kept. The same block is repeated in every solver and slope
                ' branch.
                If h_t < 0 Then
                    MessageBox.Show("Défaut dans les données - Exécution arrêtée.", "Calcul collecteur EU/EV/EP unitaire", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    note_de_calcul = "Ndc_EU_" + Mise_en_Forme(Date.Now) + ".rtf"
                    RT.Generate()
                    Dim rtf_final As String = sw.ToString()
                    File.WriteAllText(Aff.msgResult + "\" + note_de_calcul, rtf_final)
                    Verif = False
                    Exit Sub
                End If
            Else
                'Calcul pour 5 pentes prédéfinis 
                Dim Tab_Pente() = {PenteCollecteur, 0.01, 0.02, 0.03, 0.04, 0.05}
                ' Each pass solves for a slope of k%. A steeper slope only raises the solver's
                ' capacity term, so if any slope fails, 1% fails first and the later slots stay
                ' untouched.
                For k = 1 To 5
                    Calcul_Collecteur_Unitaire( _
                            0.16, _
                            Tab_Pente(k), _
                            1.159279481, _
                            Debit, _
                            Diam_Col(k), _
                            h_t, _
                            V_col(k))
                    If h_t < 0 Then
                        MessageBox.Show("Défaut dans les données - Exécution arrêtée.", "Calcul collecteur EU/EV unitaire", MessageBoxButtons.OK, MessageBoxIcon.Error)
                        note_de_calcul = "Ndc_EU_" + Mise_en_Forme(Date.Now) + ".rtf"
                        RT.Generate()
                        Dim rtf_final As String = sw.ToString()
                        File.WriteAllText(Aff.msgResult + "\" + note_de_calcul, rtf_final)
                        Verif = False
                        Exit Sub
                    End If
                Next
            End If
        Else
            If Pente_Impose Then
                'Calcul pour une pente donnée
                k = 0
                ' The separatif solver takes no angle, because its section formula is fixed to a
                ' half-full pipe.
                Calcul_Collecteur_Separatif( _
                            0.16, _
                            PenteCollecteur, _
                            Debit, _
                            Diam_Col(k), _
                            h_t, _
                            V_col(k))
                If h_t < 0 Then
                    MessageBox.Show("Défaut dans les données - Exécution arrêtée.", "Calcul collecteur EU/EV séparatif", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    note_de_calcul = "Ndc_EU_" + Mise_en_Forme(Date.Now) + ".rtf"
                    RT.Generate()
                    Dim rtf_final As String = sw.ToString()
                    File.WriteAllText(Aff.msgResult + "\" + note_de_calcul, rtf_final)
                    Verif = False
                    Exit Sub
                End If
            Else
                'Calcul pour 5 pentes prédéfinis 
                Dim Tab_Pente() = {PenteCollecteur, 0.01, 0.02, 0.03, 0.04, 0.05}
                For k = 1 To 5
                    Calcul_Collecteur_Separatif( _
                            0.16, _
                            Tab_Pente(k), _
                            Debit, _
                            Diam_Col(k), _
                            h_t, _
                            V_col(k))
                    If h_t < 0 Then
                        MessageBox.Show("Défaut dans les données - Exécution arrêtée.", "Calcul collecteur EU/EV séparatif", MessageBoxButtons.OK, MessageBoxIcon.Error)
                        note_de_calcul = "Ndc_EU_" + Mise_en_Forme(Date.Now) + ".rtf"
                        RT.Generate()
                        Dim rtf_final As String = sw.ToString()
                        File.WriteAllText(Aff.msgResult + "\" + note_de_calcul, rtf_final)
                        Verif = False
                        Exit Sub
                    End If
                Next
            End If
        End If


        ' The conversion happens only after all solvers have run, because they expect the m³/s
        ' value. The caller and the table below receive L/s.
        Debit *= 1000      'le debit est reconverti en L / s

        'Table des résultats
        RT.WriteStartGroup()

        RT.NewParagraph()

        RT.FontSize = 10

        RT.FontSize = 9
        'Tableau des résultats
        RT.BeginRow(70, 70, 70, 70, 70)
        ' The header row has five cells of width 1500, in the same order as each data row below:
        ' slope, flow, diameter, velocity, PVC tube.
        RT.DeclareCell(1500, RtfAnsiTextWriter.Color.BLACK, RtfAnsiTextWriter.VerticalAlign.NONE, 10, 10, 10, 10)
        RT.BeginCell(True)
        RT.WriteString("Pente (cm/m)")
        RT.EndCell()

        RT.DeclareCell(1500, RtfAnsiTextWriter.Color.BLACK, RtfAnsiTextWriter.VerticalAlign.NONE, 10, 10, 10, 10)
        RT.BeginCell(True)
        RT.WriteString("Débit (L/s)")
        RT.EndCell()

        RT.DeclareCell(1500, RtfAnsiTextWriter.Color.BLACK, RtfAnsiTextWriter.VerticalAlign.NONE, 10, 10, 10, 10)
        RT.BeginCell(True)
        RT.WriteString("Diamètre (mm)")
        RT.EndCell()

        RT.DeclareCell(1500, RtfAnsiTextWriter.Color.BLACK, RtfAnsiTextWriter.VerticalAlign.NONE, 10, 10, 10, 10)
        RT.BeginCell(True)
        RT.WriteString("Vitesse ecoulement (m/s)")
        RT.EndCell()

        RT.DeclareCell(1500, RtfAnsiTextWriter.Color.BLACK, RtfAnsiTextWriter.VerticalAlign.NONE, 10, 10, 10, 10)
        RT.BeginCell(True)
        RT.WriteString("Tube PVC retenu")
        RT.EndCell()
        RT.EndRow()

        If Pente_Impose Then
            'Résultat du calcul
            RT.BeginRow(70, 70, 70, 70, 70)
            'Pente (cm/m)
            RT.DeclareCell(1500, RtfAnsiTextWriter.Color.BLACK, RtfAnsiTextWriter.VerticalAlign.NONE, 10, 10, 10, 10)
            RT.BeginCell(True)
            ' Multiplying by 100 turns the fraction back into cm/m, so 0.02 prints as 2.0.
            RT.WriteString((PenteCollecteur * 100).ToString("#0.0"))
            RT.EndCell()

            'Debit (L/s)
            RT.DeclareCell(1500, RtfAnsiTextWriter.Color.BLACK, RtfAnsiTextWriter.VerticalAlign.NONE, 10, 10, 10, 10)
            RT.BeginCell(True)
            RT.WriteString(Debit.ToString("##0.00"))
            RT.EndCell()

            'Diamètre calculé (mm)
            RT.DeclareCell(1500, RtfAnsiTextWriter.Color.BLACK, RtfAnsiTextWriter.VerticalAlign.NONE, 10, 10, 10, 10)
            RT.BeginCell(True)
            ' The diameter is stored in metres; 0.104 prints as 104 mm.
            RT.WriteString((Diam_Col(0) * 1000).ToString("#,###"))
            RT.EndCell()

            'Vitesse écoulement
            RT.DeclareCell(1500, RtfAnsiTextWriter.Color.BLACK, RtfAnsiTextWriter.VerticalAlign.NONE, 10, 10, 10, 10)
            RT.BeginCell(True)
            RT.WriteString(V_col(0).ToString("##0.00"))
            RT.EndCell()

            RT.DeclareCell(1500, RtfAnsiTextWriter.Color.BLACK, RtfAnsiTextWriter.VerticalAlign.NONE, 10, 10, 10, 10)
            RT.BeginCell(True)
            ' The label is the first PVC size whose inner diameter is not smaller than the
            ' computed one.
            RT.WriteString(libel_diametre_PVC(Diam_Col(0)))
            RT.EndCell()
            RT.EndRow()

        Else
            For k = 1 To 5

                'Résultat du calcul
                RT.BeginRow(70, 70, 70, 70, 70)
                'Pente (cm/m)
                RT.DeclareCell(1500, RtfAnsiTextWriter.Color.BLACK, RtfAnsiTextWriter.VerticalAlign.NONE, 10, 10, 10, 10)
                RT.BeginCell(True)
                ' The loop index itself is printed as the slope, which matches Tab_Pente(k) = k%
                ' used in the solver loop.
                RT.WriteString((k).ToString("#0.0"))
                RT.EndCell()

                'Debit (L/s)
                RT.DeclareCell(1500, RtfAnsiTextWriter.Color.BLACK, RtfAnsiTextWriter.VerticalAlign.NONE, 10, 10, 10, 10)
                RT.BeginCell(True)
                RT.WriteString(Debit.ToString("##0.00"))
                RT.EndCell()

                'Diamètre calculé (mm)
                RT.DeclareCell(1500, RtfAnsiTextWriter.Color.BLACK, RtfAnsiTextWriter.VerticalAlign.NONE, 10, 10, 10, 10)
                RT.BeginCell(True)
                RT.WriteString((Diam_Col(k) * 1000).ToString("#,###"))
                RT.EndCell()

                'Vitesse écoulement
                RT.DeclareCell(1500, RtfAnsiTextWriter.Color.BLACK, RtfAnsiTextWriter.VerticalAlign.NONE, 10, 10, 10, 10)
                RT.BeginCell(True)
                RT.WriteString(V_col(k).ToString("##0.00"))
                RT.EndCell()

                RT.DeclareCell(1500, RtfAnsiTextWriter.Color.BLACK, RtfAnsiTextWriter.VerticalAlign.NONE, 10, 10, 10, 10)
                RT.BeginCell(True)
                RT.WriteString(libel_diametre_PVC(Diam_Col(k)))
                RT.EndCell()
                RT.EndRow()
            Next
        End If
        RT.WriteEndGroup()

        'Conclusion
        RT.WriteStartGroup()
        RT.NewParagraph()
        RT.FontSize = 12
        RT.FontSize = 10
        RT.WriteString("Le diamètre indiquée est le diamètre minimal pour satisfaire au débit demandé.")
        RT.NewLine()
        RT.WriteString("La vitesse indiquée est celle correspondant à une tuyauterie au diamètre minimal.")
        RT.NewLine()
        RT.WriteEndGroup()

        ' The normal note is saved only when Editeur is true, named from the current date, in the
        ' Aff.msgResult folder; note_de_calcul then holds that full path.
        If Editeur Then
            note_de_calcul = Aff.msgResult + "\Ndc_EU_" + Mise_en_Forme(Date.Now) + ".rtf"
            RT.Generate()
            Dim rtf_final As String = sw.ToString()
            File.WriteAllText(note_de_calcul, rtf_final)
        End If

    End Sub


    ''' <summary>
    ''' Finds by bisection the smallest diameter, up to 0.5 m, whose Bazin capacity 87·Rh·A·√I / (γ
    ''' + √Rh) reaches Debit, as the root of f = 87·Rh·A·√I − Debit·(γ + √Rh). Debit is the caller's
    ''' m³/s value, so V_deb comes out in m/s. f_a doubles as a status: negative means no diameter
    ''' up to 0.5 m is enough, and 1 means D2 and V_deb are valid.
    ''' </summary>
    Private Sub Calcul_Collecteur_Unitaire(ByVal γ As Double,
                                      ByVal PenteCollecteur As Double,
                                      ByVal ϕ As Double,
                                      ByVal Debit As Double,    'Debit à évacuer (L/s)
                                      ByRef D2 As Double,
                                      ByRef f_a As Double,      'Section Ha/H en mm
                                      ByRef V_deb As Double)    'Vitesse d'écoulement (m/s)

        Dim f_x As Double
        Dim val_min As Double = 0
        D2 = 0.5
        Dim f_d As Double       'Racine
        'calcul de la valeur de base
        Dim a0 As Double = D2 * (Math.PI - ϕ)
        ' a1 is the flow section, which also gives V_deb below, and a0 is the perimeter it is
        ' divided by. So Rh grows in proportion to the diameter and a1 with its square.
        Dim a1 As Double = D2 ^ 2 * (Math.PI - (2 * ϕ - Math.Sin(2 * ϕ)) / 2) / 4
        Dim Rh As Double = a1 / a0
        f_a = 87 * Rh * a1 * PenteCollecteur ^ 0.5 - Debit * (γ + Rh ^ 0.5)
        ' If even 0.5 m leaves f negative, the routine returns with that negative f_a as the error
        ' flag and D2 still at 0.5.
        If f_a < 0 Then Exit Sub
        ' As the diameter tends to zero, Rh and a1 vanish and f tends to -γ·Debit. That negative
        ' value stands for f at the lower bound, so a midpoint with f_x > 0 gives f_a·f_x < 0 and
        ' becomes the new upper bound.
        f_a = -γ * Debit

        ' Each pass halves [val_min, D2]. From 0.5 m the width drops below 2 mm after 8 passes
        ' (0.5/256 ≈ 1.95 mm). With a positive Debit, D2 always stays a diameter that is large
        ' enough.
        While D2 - val_min > 0.002
            f_d = (val_min + D2) / 2
            'calcul des variables
            a0 = f_d * (Math.PI - ϕ)
            a1 = f_d ^ 2 * (Math.PI - (2 * ϕ - Math.Sin(2 * ϕ)) / 2) / 4
            Rh = a1 / a0
            'calcul de la valeur de f_x
            f_x = 87 * Rh * a1 * PenteCollecteur ^ 0.5 - Debit * (γ + Rh ^ 0.5)
            'Dichotomie
            If f_a * f_x < 0 Then
                D2 = f_d
            Else
                val_min = f_d
            End If
        End While

        'Calcul du diamètre au plus juste (on arrondi aux mm supérieur)
        D2 = D2 * 1000 + 1
        ' Rounds up to the next whole millimetre: 0.10342 m gives 103.42 + 1 = 104.42, truncated
        ' to 104, i.e. 0.104 m. An exact 0.104 m would become 0.105 m.
        D2 = Fix(D2) / 1000 'conversion en m

        'Calcul de la section (en m2)
        a1 = f_d ^ 2 * (Math.PI - (2 * ϕ - Math.Sin(2 * ϕ)) / 2) / 4

        'calcul de la vitesse de de l'écoulement 
        V_deb = Debit / a1

        ' The velocity above uses the section of the last midpoint f_d, not the rounded D2. Status
        ' 1 then replaces the bisection's f_a so that the caller's negative test passes.
        f_a = 1 'pas d'erreur dans le résultats

    End Sub

    ''' <summary>
    ''' Runs the same bisection as the unitaire routine, but for a half-full section and over
    ''' diameters up to 1 m. f_x compares a term growing with f_d³ (times √slope) against
    ''' 0.5·Debit·√f_d + γ·Debit, so it is negative for small pipes and turns positive once as the
    ''' diameter grows. f_a again returns negative on failure and 1 on success.
    ''' </summary>
    Private Sub Calcul_Collecteur_Separatif(ByVal γ As Double,
                                      ByVal PenteCollecteur As Double,
                                      ByVal Debit As Double,    'Debit à évacuer (L/s)
                                      ByRef D2 As Double,
                                      ByRef f_a As Double,      'Section Ha/H en mm
                                      ByRef V_deb As Double)    'Vitesse d'écoulement (m/s)

        Dim f_x As Double
        Dim val_min As Double = 0
        'calcul de la valeur de base
        D2 = 1
        ' This is f at D2 = 1 m, where f_d³ and √f_d both equal 1. A negative value means no pipe
        ' up to 1 m carries Debit, and the routine ends with that flag.
        f_a = 273.31856086231151927437641723356 * (PenteCollecteur ^ 0.5) / 32 - 0.5 * Debit - γ * Debit
        If f_a < 0 Then Exit Sub
        ' This is f_x at zero diameter, used as the fixed negative reference for the sign test.
        f_a = -γ * Debit

        'boucle jusqu'à affiner le diamètre
        Dim f_d As Double       'Racine
        ' Starting from 1 m, nine halvings bring the interval below 2 mm (1/512 ≈ 1.95 mm).
        While D2 - val_min > 0.002
            f_d = (val_min + D2) / 2

            'calcul de la valeur de f_x
            f_x = 273.31856086231151927437641723356 * (PenteCollecteur ^ 0.5) * (f_d ^ 3) / 32 - 0.5 * Debit * f_d ^ 0.5 - γ * Debit

            'Dichotomie
            If f_a * f_x < 0 Then
                D2 = f_d
            Else
                val_min = f_d
            End If
        End While

        'Calcul du diamètre au plus juste (on arrondi aux mm supérieur)
        D2 = D2 * 1000 + 1
        D2 = Fix(D2) / 1000 'conversion en m

        'calcul de la section (en m2)
        Dim section As Double = Math.PI * D2 ^ 2 / 8

        'calcul de la vitesse de de l'écoulement 
        V_deb = Debit / section

        ' Here the velocity uses the rounded D2 with section π·D2²/8, half the full bore area.
        ' Status 1 replaces the bisection's f_a.
        f_a = 1 'pas d'erreur dans le résultats

    End Sub

    ''' <summary>
    ''' Returns the Nom entry at the first index whose T_PVC.Øint is not smaller than Diam. Øint
    ''' must therefore be in ascending order for that match to be the smallest fitting tube, and in
    ''' the same unit as Diam, which the caller passes in metres.
    ''' </summary>
    Public Function libel_diametre_PVC(Diam As Double) As String
        'Retourne le libellé du diametre du tube en pvc en fonction du diamètre imposé
        'LibelDiam = correspond au 1er code PVC utilisable 
        Dim k As Integer

        ' When no entry fits, the loop ends with k equal to Øint.Count. The test below compares k
        ' with Nom.Count, so the two lists are expected to have the same length, and the result is
        ' "> " followed by the last name.
        For k = 0 To T_PVC.Øint.Count - 1
            If Diam <= T_PVC.Øint(k) Then Exit For
        Next
        ' Au-delà du plus grand tube, aucun tube ne convient
        If k = T_PVC.Nom.Count Then Return "> " & T_PVC.Nom(k - 1)

        libel_diametre_PVC = T_PVC.Nom(k)

    End Function


    Private Sub Poubelle()

    End Sub

End Module
