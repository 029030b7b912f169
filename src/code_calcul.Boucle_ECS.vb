' Builds the domestic hot-water loop calculation note as an RTF document, in memory, and saves it
' to disk. Calcul_Boucle_ECS writes the design assumptions and a diagram, then initialises the
' shared Reseau object. It sums pipe heat losses into a global loop flow and spreads that flow
' over the columns. It sizes the circulation pump from the worst column and gives a Kv and turn
' setting for each column's balancing valve. Both routines write to the same RtfAnsiTextWriter,
' which is only turned into text at the end. The output path comes back through the ByRef
' Note_de_Calcul, and Verif comes back False when a column check fails.
Imports System.Math
Imports System.IO
Imports To_Rtf

Partial Module code_calcul

    '*************************************************************************
    'Compilation des calculs - Redaction note de calcul - Boucle ECS
    '*************************************************************************
    Public Sub Calcul_Boucle_ECS(ByRef Note_de_Calcul As String, ByRef Verif As Boolean)

        ' HMVV_prev ends up holding the largest Pdc_Tot over all columns, which is the head of the
        ' most disadvantaged circuit; Bcl_Qg is the global loop flow in L/h.
        Dim HMVV_prev, Bcl_Qg, Pdc_Locale_Bcl As Double
        Dim Col, Têt_Col_Max As Integer
        Dim Commentaire As String
        Dim Result As String
        Dim PdcU, Kv As Double


        ' Commentaire is reused for each valve-authority verdict in the per-column loop below.
        Commentaire = String.Empty

        'Ouverture du fichier rtf
        Dim sw As New StringWriter
        ' Everything is written into this StringWriter through the RTF writer; nothing reaches
        ' disk until rtf.Generate() and File.WriteAllText at the end, so an early Exit Sub leaves
        ' no file behind.
        Dim rtf As New RtfAnsiTextWriter(sw, New Font(Drawing.FontFamily.GenericSerif, 12, FontStyle.Regular))

        rtf.Bold = True
        rtf.FontSize = 18
        rtf.Underline = True
        rtf.WriteString("Dimensionnement de la boucle d'eau chaude sanitaire")
        rtf.NewLine()

        rtf.Bold = False
        rtf.FontSize = 10
        rtf.Underline = False
        rtf.NewParagraph()
        ' DateTime.Now is read separately for the date, the time and the year.
        rtf.WriteString("Note de calcul du : " + DateTime.Now.ToLongDateString() + " à " + DateTime.Now.ToLongTimeString())
        rtf.NewLine()
        rtf.WriteString("Rédacteur : " + Aff.Redacteur)
        rtf.NewLine()
        rtf.WriteString("Chantier : " + Aff.Chantier)
        rtf.NewLine()
        rtf.WriteString("Logiciel : Calculette Plomberie version " + My.Application.Info.Version.ToString + "   2013 - " + DateTime.Now.Year.ToString)
        rtf.NewLine()
        rtf.NewLine()

        '******************************
        'Hypothèses de calcul
        '******************************

        rtf.FontSize = 12
        rtf.Bold = True
        rtf.Underline = True
        rtf.WriteString("1 - Rappel des hypothèses")
        rtf.Bold = False
        rtf.FontSize = 10
        rtf.Underline = False
        rtf.NewLine()
        rtf.NewLine()
        '
        rtf.WriteString("Codes de calcul:")
        rtf.NewLine()
        rtf.WriteString("-  débits et coefficients de simultanéité suivant DTU 60.11 d'octobre 1988")
        rtf.NewLine()
        rtf.WriteString("Critères de dimensionnement de la boucle d'eau chaude sanitaire :")
        rtf.NewLine()
        ' Type_dT picks which temperature drop the criterion refers to; any value other than 1 or
        ' 2 prints no criterion line.
        With Reseau
            Select Case .Type_dT
                Case 1
                    rtf.WriteString(" - Ecart de température de " + .dTBoucle.ToString("##.0") + "°C entre le départ de la production d'eau chaude sanitaire et les exutoires terminaux, en extrémité de colonnes.")
                    rtf.NewLine()

                Case 2
                    rtf.WriteString(" - Ecart de température de " + .dTBoucle.ToString("##.0") + "°C entre le départ de la production d'eau chaude sanitaire et le retour de boucle")
                    rtf.NewLine()
            End Select
        End With
        ' Qbcl_min is multiplied by 3600 for display in L/h, so it is stored per second, like the
        ' Qbcl values below.
        rtf.WriteString(" - Débit minimal imposé: " + (Reseau.Qbcl_min * 3600).ToString("#0.0") + " L/h")
        rtf.NewLine()
        With Reseau
            ' Values below 0.1 mean no minimum speed, and exactly 0.2 prints a fixed text. Any
            ' other value is printed as stored, for example 0.3 gives "0.3 m/s" or "0,3 m/s"
            ' depending on the current culture.
            Select Case .Vmin
                Case Is < 0.1
                    rtf.WriteString(" - Pas de vitesse minimale imposée")
                    rtf.NewLine()
                Case 0.2
                    rtf.WriteString(" - Vitesse minimale imposée sur retour de boucle :   0,20 m/s")
                    rtf.NewLine()
                Case Else
                    rtf.WriteString(" - Vitesse minimale imposée sur retour de boucle : " + .Vmin.ToString + " m/s")
                    rtf.NewLine()
            End Select
        End With
        ' Type_Org describes the balancing devices; values other than 1 or 2 add no line.
        With Reseau
            Select Case .Type_Org
                Case 1
                    rtf.WriteString(" - Pas de caractéristique imposée pour les organes de réglage")
                    rtf.NewLine()
                Case 2
                    rtf.WriteString(" - Distance de passage de particule de 1 mm de diamètre dans organe de réglage")
                    rtf.NewLine()
            End Select
        End With
        rtf.WriteString("Température départ production ECS : " + Reseau.TprodECS.ToString("#.0") + "°C")
        rtf.NewLine()
        ' The mean calculation temperature is the production temperature minus ΔT_ECS, e.g. 60 − 5
        ' = 55.0 °C.
        rtf.WriteString("Température moyenne de calcul : " + (Reseau.TprodECS - Reseau.ΔT_ECS).ToString("#.0") + "°C")
        rtf.NewLine()
        rtf.NewLine()

        'Image schéma réseau
        rtf.Bold = True
        rtf.Underline = True
        rtf.WriteString("Schéma type du réseau")
        rtf.NewLine()
        rtf.Bold = False
        rtf.Underline = False

        ' The diagram is read from the Images folder under the current working directory. If the
        ' file is missing or cannot be read, the exception is swallowed and the note is produced
        ' without the picture.
        Try
            Dim img As Image = Image.FromFile(IO.Path.Combine(IO.Directory.GetCurrentDirectory, "Images", "schema_Bcl.png"))
            rtf.InsertImage(img)

        Catch ex As Exception

        End Try


        '-------------------------------------------------
        '   Initialisation commune aux deux réseaux
        '-------------------------------------------------
        With Reseau
            ' Initialisation des paramètres de calculs
            .Initialisation_Distribution()
            ' These three initialisation and heat-loss calls run before the characteristics table
            ' and the loss totals, both of which read each pipe's L and Pth.
            .Initialisation_Retour_Boucle()
            ' Calcul des pertes calorifiques
            .Perte_Thermique()
        End With


        '--------------------------------------------------
        '      Note de calcul réseau
        '--------------------------------------------------
        '
        ' Tableau des caractéristiques du réseau
        '
        '--------------------------------------------------
        Tab_Caractéristiques_Réseau(rtf)



        '-------------------------------------------------
        '      Calcul débit de recyclage
        '-------------------------------------------------

        rtf.WriteStartGroup()
        ' Each WriteStartGroup is paired with a WriteEndGroup, wrapping a section in its own RTF
        ' group.
        rtf.NewLine()

        '******************************
        ' Perte thermique
        rtf.FontSize = 12
        rtf.Bold = True
        rtf.Underline = True
        rtf.WriteString("2 - Calcul des débits de recyclage")
        rtf.Bold = False
        rtf.FontSize = 10
        rtf.Underline = False
        rtf.NewLine()
        rtf.NewLine()

        '******************************
        'Calcul du débit de recyclage

        Dim PerteT_Tot As Double = 0
        '
        'Cumul de perte thermique de tous les tronçons des réseaux
        '
        For Each t As Tuyau In Reseau._Tuyau
            ' Supply (_Tuyau) and return (_TuyauR) pipes are summed alike: loss per metre times
            ' length, the same product shown in the last column of the characteristics table.
            PerteT_Tot += t.Pth * t.L
        Next
        For Each t As Tuyau In Reseau._TuyauR
            PerteT_Tot += t.Pth * t.L
        Next


        '
        'Perte thermique du réseau
        '
        Bcl_Qg = PerteT_Tot / (1.16 * Reseau.dTBoucle)
        ' The result is reported in L/h and stored per second. For example, 5800 W with dTBoucle =
        ' 5 gives 5800 / 5.8 = 1000 L/h and Qbcl = 0.2778. Index 0 of each list holds the
        ' whole-network flow, which the pump sizing reads later.
        Reseau._Tuyau(0).Qbcl = Bcl_Qg / 3600
        Reseau._TuyauR(0).Qbcl = Bcl_Qg / 3600
        rtf.WriteString("Pertes thermiques totales du réseau: " + PerteT_Tot.ToString("#,###.0") + " W.")
        rtf.NewLine()
        rtf.WriteString("Débit global du bouclage pour compenser la perte thermique globale: " + Bcl_Qg.ToString("#,###.00") + " L/h.")
        rtf.NewLine()
        rtf.NewLine()
        rtf.WriteEndGroup()

        ' Only supply pipes flagged as column heads are counted; more than one head means a
        ' branched network that needs per-column flow sharing.
        Dim Nbre_Tete_Colonne As Integer = 0
        '
        'Calcul du nombre de colonne
        '
        For Each t As Tuyau In Reseau._Tuyau
            If t.Tete_Colonne Then
                Nbre_Tete_Colonne += 1
            End If
        Next

        ' Branched networks: losses are accumulated per column, the flow table checks every
        ' section and sets Verif, and return-side flows are corrected. The order matters, because
        ' a False Verif leaves the routine before the correction runs and before any file is
        ' written.
        If Nbre_Tete_Colonne > 1 Then

            rtf.WriteStartGroup()
            rtf.WriteString("Tableau de calcul des débits par colonnes et tronçons")
            rtf.NewLine()
            rtf.WriteEndGroup()
            '
            '  Cumul de la puissance perdue par tronçon colonne par colonne
            '
            Cumul_Perte_thermique_tronçon()

            '-----------------------------------------------------
            'Tableau de calcul des débits de recyclage et boucles
            '-----------------------------------------------------

            Tab_Calcul_Debit_Recyclage(Verif, rtf)

            ' Si un tronçon ne reçoit pas assez d'eau, erreur de réseau 
            ' -> Sortie de la subroutine de calcul avec Verif = False
            If Not Verif Then Exit Sub
            '
            'Correction des débits boucle de recyclage sur les tronçons retour
            '
            Correction_Debits_Recyclage()

        Else

            rtf.WriteStartGroup()
            rtf.WriteString("Réseau avec une seule boucle ECS")
            rtf.NewLine()
            rtf.WriteEndGroup()

            ' With a single column, no sharing is needed, so every supply and return pipe carries
            ' the same global flow.
            For Each t As Tuyau In Reseau._Tuyau
                t.Qbcl = Bcl_Qg / 3600
            Next
            For Each t As Tuyau In Reseau._TuyauR
                t.Qbcl = Bcl_Qg / 3600
            Next
        End If

        ' Reached by both branches, so the flow table always reflects the final Qbcl values.
        Tab_Debit_Recyclage(rtf)

        '-------------------------------------------------
        '      Calcul dimensions pompes de bouclage
        '-------------------------------------------------

        rtf.WriteStartGroup()

        rtf.NewLine()
        rtf.FontSize = 12
        rtf.Bold = True
        rtf.Underline = True
        rtf.WriteString("3 - Calcul des pertes de charges et de la pompe de bouclage")
        rtf.Bold = False
        rtf.FontSize = 10
        rtf.Underline = False
        rtf.NewLine()
        rtf.NewLine()


        ' Valve, ECS production and check-valve losses are common to every circuit; they are added
        ' once to the pump head further down, not to each column.
        rtf.WriteString("Perte de charge commune à l’ensemble des réseaux (production ECS, clapets, …) : " + (Reseau.PdcVanne + Reseau.PdcPrepECS + Reseau.PdcClapet).ToString("#0.0") + " mCE.")
        rtf.NewLine()
        rtf.NewLine()

        rtf.WriteEndGroup()


        ' Each column is sized in turn, from 1 to Têt_Colon_Nbre, and the largest Pdc_Tot is kept.
        ' Because the comparison is strict, the first of several equal columns is retained. If no
        ' Pdc_Tot is above zero, column 1 is reported with HMVV_prev = 0.
        HMVV_prev = 0
        Têt_Col_Max = 1
        For Col = 1 To Reseau.Têt_Colon_Nbre
            Dim_Ppe_Boucle_ECS(Col, Verif, rtf)

            ' Si un tronçon ne reçoit pas assez d'eau, erreur de réseau 
            ' -> Sortie de la subroutine de calcul avec Verif = False
            If Not Verif Then Exit Sub

            ' For example, Pdc_Tot of 2.1, 3.4 and 3.4 leaves HMVV_prev = 3.4 and Têt_Col_Max = 2.
            If HMVV_prev < Reseau.Pdc_Tot(Col) Then
                HMVV_prev = Reseau.Pdc_Tot(Col)
                Têt_Col_Max = Col
            End If
        Next

        rtf.WriteStartGroup()
        rtf.NewParagraph()
        rtf.WriteString("Caractéristiques requises pour la pompe de bouclage:")
        rtf.NewLine()
        rtf.WriteString(" ► Vérification hypothèse Hauteur Manométrique vanne réglage sur réseau le plus défavorisé:")
        rtf.NewLine()
        rtf.WriteString(" - N° de la colonne correspondant au réseau le plus défavorisé: " + Têt_Col_Max.ToString("#0"))
        rtf.NewLine()
        rtf.WriteString(" - Perte de charge de la colonne: " + Reseau.Pdc_Col(Têt_Col_Max).ToString("#0.00") + " mCE")
        rtf.NewLine()
        rtf.WriteString(" - Perte de charge de la vanne: " + Reseau.HMVrd.ToString("#0.00") + " mCE - Valeur prise par hypothèse")
        rtf.NewLine()

        ' Contraite de calcul Kv
        Dim Auto As Double = Reseau.HMVrd / (Reseau.Pdc_Col(Têt_Col_Max) + Reseau.HMVrd)

        ' Authority is the assumed valve head over the column loss plus that head. For example,
        ' HMVrd 0.5 and Pdc_Col 0.3 give 0.5 / 0.8 = 0.63, which passes. Below 0.5, the note still
        ' continues and only warns the reader.
        If Auto >= 0.5 Then
            rtf.WriteString(" - Autorité = " + Auto.ToString("#0.00") + " > 0,50 - Hypothèse correcte")
            rtf.NewLine()
        Else
            rtf.WriteString(" - Autorité = " + Auto.ToString("#0.00") + " < 0,50 - Hypothèse incorrecte, le reste du calcul ci-aprés ne représentera pas la réalité physique du réseau.")
            rtf.NewLine()
            rtf.WriteString(" refaites le calcul avec une valeur minimale de " + Reseau.Pdc_Col(Têt_Col_Max).ToString("#0.000") + " mCE pour la hauteur manométrique de la vanne de réglage.")
            rtf.NewLine()
        End If
        rtf.WriteEndGroup()


        '
        ' Tableau de calcul des pertes de charge de chaque portions et tronçons de la pompe la plus défavorisée
        '
        Tab_Pompe(Reseau._Tuyau(0).Qbcl * 3600, HMVV_prev, rtf)


        rtf.WriteStartGroup()

        ' Pump head = worst circuit + assumed valve head HMVrd + compensating valve HMVC + the
        ' three common losses. The flow is the network total at index 0, converted from per second
        ' to m³/h (×3600 / 1000).
        rtf.WriteString(" Soit une pompe de hauteur manométrique minimale de " + (HMVV_prev + Reseau.HMVrd + Reseau.HMVC + Reseau.PdcVanne + Reseau.PdcPrepECS + Reseau.PdcClapet).ToString("#0.00") + " mCE pour un débit de " + (Reseau._Tuyau(0).Qbcl * 3600 / 1000).ToString("#0.00") + " m3/h")
        rtf.NewLine()

        rtf.NewParagraph()
        rtf.WriteString("Organes de réglage sur colonnes:")
        rtf.NewLine()

        rtf.WriteEndGroup()


        ' Only Position_Org = 1 produces per-column valve settings; 2 and any other value print a
        ' notice instead.
        Select Case Reseau.Position_Org
            Case 1 'OR sur toutes les colonnes
                For Col = 1 To Reseau.Têt_Colon_Nbre
                    Dim Qbcl_Org As Double = 0
                    Dim Tbcl_Indx As Integer

                    rtf.WriteStartGroup()
                    rtf.NewLine()
                    rtf.WriteString("- colonne n°" + Col.ToString())
                    rtf.NewLine()
                    rtf.WriteEndGroup()

                    ' Finds the first supply pipe that heads column Col. Its flow is the one the
                    ' column's valve must pass, and its 0-based position is kept for the return
                    ' lookup.
                    For Each tu As Tuyau In Reseau._Tuyau
                        If tu.i_colonne = Col And tu.Tete_Colonne Then
                            Qbcl_Org = tu.Qbcl
                            Tbcl_Indx = Reseau._Tuyau.IndexOf(tu)
                            Exit For
                        End If
                    Next


                    ' Return pipes point to supply sections by 1-based number through
                    ' Tronçon_Distrib, hence the +1. On a match, Tbcl_Indx is overwritten with the
                    ' return pipe's own index, which is used for the diameter and the turn
                    ' calculation.
                    For Each tu As Tuyau In Reseau._TuyauR
                        If tu.Tronçon_Distrib = Tbcl_Indx + 1 Then
                            Tbcl_Indx = Reseau._TuyauR.IndexOf(tu)
                            Exit For
                        End If
                    Next

                    ' A column whose total equals the maximum exactly is treated as the most
                    ' disadvantaged, so several tied columns all take this branch.
                    If Reseau.Pdc_Tot(Col) = HMVV_prev Then
                        If Reseau.HMVrd > 0.001 Then

                            rtf.WriteStartGroup()
                            rtf.WriteString("  Colonne la plus défavorisée: Organe de réglage utilisé uniquement à titre de réglage et mesure de débit")
                            rtf.NewLine()
                            rtf.WriteString("  Soit une perte de charge de " + (Reseau.HMVrd * 1000).ToString("#,###0") + " mmCE pour un débit de " + (Qbcl_Org * 3600).ToString("#,##0.0") + " L/h.")
                            rtf.NewLine()
                            ' Qbcl is per second and the head is in mCE, so Q×36 / √(H×10) equals
                            ' flow in m³/h over √(H/10). For example, Qbcl 0.05 with HMVrd 0.5
                            ' gives 1.8 / √5 ≈ 0.80.
                            Kv = Qbcl_Org * 36 / (Sqrt(Reseau.HMVrd * 10))
                            rtf.WriteString("  Soit une vanne de réglage avec un Kv le plus proche possible de " + Kv.ToString("#,##0.00"))
                            rtf.NewLine()

                            ' Above 0.33 the authority is reported as satisfactory; this threshold
                            ' is distinct from the 0.5 used for the hypothesis check.
                            Auto = Reseau.HMVrd / (Reseau.Pdc_Col(Col) + Reseau.HMVrd)
                            If Auto > 0.33 Then
                                Commentaire = " (satisfaisant)"
                            Else
                                Commentaire = " (Insuffisant)"
                            End If

                            rtf.WriteString("  Autorité de la vanne de réglage sur la valeur de perte de charge demandée: " + Auto.ToString("0.00") + Commentaire)
                            rtf.NewLine()
                            rtf.WriteEndGroup()

                        Else
                            rtf.WriteStartGroup()
                            rtf.WriteString("  colonne la plus défavorisée - Pas d'organe de réglage suivant les hypothèses retenues")
                            rtf.NewLine()
                            rtf.WriteEndGroup()
                        End If
                    Else
                        rtf.WriteStartGroup()
                        ' The valve must absorb the gap between the worst circuit and this one.
                        ' For example, worst 3.0 + HMVrd 0.5 − this column 2.2 = 1.3 mCE.
                        PdcU = HMVV_prev + Reseau.HMVrd - Reseau.Pdc_Tot(Col)
                        rtf.WriteString("  A règler sur une valeur de " + PdcU.ToString("#,##0.00") + " mCE pour un débit de " + (Qbcl_Org * 3600).ToString("#,##0.0") + " L/h.")
                        rtf.NewLine()

                        Pdc_Locale_Bcl = HMVV_prev + Reseau.HMVrd - Reseau.Pdc_Tot(Col)
                        ' Same Kv form with the computed local head. For example, Qbcl 0.05 and
                        ' 1.3 mCE give 1.8 / √13 ≈ 0.50. This Kv is the value passed to the turn
                        ' calculation after the branch.
                        Kv = Qbcl_Org * 36 / (Sqrt(Pdc_Locale_Bcl * 10))
                        rtf.WriteString("  Soit une vanne de réglage avec un Kv le plus proche possible de " + Kv.ToString("#,##0.00"))
                        rtf.NewLine()

                        ' The authority here uses the head assigned to the valve, so a column far
                        ' below the worst one gets a high authority. For example, 1.3 / (1.3 +
                        ' 0.4) = 0.76.
                        Auto = Pdc_Locale_Bcl / (Pdc_Locale_Bcl + Reseau.Pdc_Col(Col))
                        If Auto > 0.33 Then
                            Commentaire = " (satisfaisant)"
                        Else
                            Commentaire = " (Insuffisant)"
                        End If

                        rtf.WriteString("  Autorité de la vanne de réglage sur la valeur de perte de charge demandée: " + Auto.ToString("0.00") + Commentaire)
                        rtf.NewLine()
                        rtf.WriteEndGroup()

                    End If

                    rtf.WriteStartGroup()
                    ' Øint is stored in metres and shown in mm; Tbcl_Indx now indexes _TuyauR,
                    ' following the earlier remapping.
                    rtf.WriteString("Diamètre intérieur tuyauterie boucle: " + (Reseau._TuyauR(Tbcl_Indx).Øint * 1000).ToString("#0.0") + " mm.")
                    rtf.NewLine()
                    rtf.WriteEndGroup()

                    ' Appel de la subroutine de détermination du nombre de tour d'organe de réglage
                    Determination_Nbre_Tour_Vanne_Reglage(Reseau._TuyauR(Tbcl_Indx).Øint, Kv, rtf)

                Next Col

                ' Printed once, after all columns are done.
                rtf.NewLine()
                rtf.WriteString("Les organes de réglage sont à placer sur le retour de boucle de chaque colonne, en partie basse de cette dernière.")
                rtf.NewLine()

                rtf.NewLine()
                rtf.WriteString("Vanne compensatrice:")
                rtf.NewLine()
                rtf.WriteString("  Elle est réglée pour une valeur minimale de " + (Reseau.HMVC * 1000).ToString("#,##0") + " mmCE.")
                rtf.NewLine()
                ' The compensating valve passes the whole network flow (index 0) under HMVC, using
                ' the same Kv conversion as the column valves.
                Kv = Reseau._Tuyau(0).Qbcl * 36 / (Sqrt(Reseau.HMVC * 10))
                rtf.WriteString("  Soit une vanne de réglage avec un Kv le plus proche possible de " + Kv.ToString("#,##0.00"))
                rtf.NewLine()
                rtf.WriteEndGroup()

            Case 2 'OR uniquement sur réseau le plus défavorisé
                rtf.NewParagraph()
                ' Mode 2 is only reported, and no valve settings are computed.
                rtf.WriteString("Organes de réglage sur colonnes défavorisées uniquement. Ce mode de calcul n'est pas implémenté dans cette version logicielle.")
                rtf.NewLine()
                rtf.WriteEndGroup()

            Case Else
                rtf.NewParagraph()
                rtf.WriteString("Aucune position des Organes de réglage n'a été renseignée. Calcul non effectué.")
                rtf.NewLine()
                rtf.WriteEndGroup()
        End Select

        ' *************************************
        '  Nom du fichier rtf
        '
        Note_de_Calcul = "Ndc_BECS_" + Mise_en_Forme(CStr(DateTime.Now)) + ".rtf"

        '*************************************
        'Génération de la note de calcul
        rtf.Generate()
        ' Generate finalises the RTF into the StringWriter, so ToString must come after it.
        Result = sw.ToString
        ' The file name is prefixed with the Aff.msgResult folder, and the full path goes back to
        ' the caller through the ByRef parameter.
        Note_de_Calcul = Aff.msgResult + "\" + Note_de_Calcul
        File.WriteAllText(Note_de_Calcul, Result)


    End Sub

    ''' <summary>
    ''' Writes one table listing every supply pipe, then every return pipe, in list order. Each pipe
    ''' gets one row with material, size, length, singular losses, insulation data, surrounding
    ''' temperature and its heat loss, all at font size 8 inside one RTF group.
    ''' </summary>
    Private Sub Tab_Caractéristiques_Réseau(ByRef rtf As RtfAnsiTextWriter)
        Dim I As Integer
        Dim Inter As String = String.Empty

        rtf.WriteStartGroup()
        rtf.NewParagraph()

        rtf.FontSize = 8

        '------------------------------------------
        'En-têtes de lignes tableau
        '------------------------------------------
        rtf.BeginRow(70, 70, 70, 70, 70)

        ' The nine header widths add up to 800+1200+650+1200+1200+650+1000+650+650 = 8000, the
        ' width used by the single-cell section rows, so those rows span the full table.
        rtf.DeclareCell(800, Drawing.Color.Black.ToArgb())
        rtf.BeginCell(True)
        rtf.WriteString("Tronçon")
        rtf.EndCell()

        rtf.DeclareCell(1200, Drawing.Color.Black.ToArgb())
        rtf.BeginCell(True)
        rtf.WriteString("Matière")
        rtf.EndCell()

        rtf.DeclareCell(650, Drawing.Color.Black.ToArgb())
        rtf.BeginCell(True)
        rtf.WriteString("Ø")
        rtf.EndCell()

        rtf.DeclareCell(1200, Drawing.Color.Black.ToArgb())
        rtf.BeginCell(True)
        rtf.WriteString("Longueur (m)")
        rtf.EndCell()

        rtf.DeclareCell(1200, Drawing.Color.Black.ToArgb())
        rtf.BeginCell(True)
        rtf.WriteString("Pdc Sing.(mCE)")
        rtf.EndCell()

        rtf.DeclareCell(650, Drawing.Color.Black.ToArgb())
        rtf.BeginCell(True)
        rtf.WriteString("ep (mm)")
        rtf.EndCell()

        rtf.DeclareCell(1000, Drawing.Color.Black.ToArgb())
        rtf.BeginCell(True)
        rtf.WriteString("λ (W/m°K)")
        rtf.EndCell()

        rtf.DeclareCell(650, Drawing.Color.Black.ToArgb())
        rtf.BeginCell(True)
        rtf.WriteString("T (°C)")
        rtf.EndCell()

        rtf.DeclareCell(650, Drawing.Color.Black.ToArgb())
        rtf.BeginCell(True)
        rtf.WriteString("P (W)")
        rtf.EndCell()

        rtf.EndRow()

        '---------------------------------------------------------------------
        'Affichage des caractéristiques du réseau branché aux Têtes de Réseau
        '---------------------------------------------------------------------
        rtf.BeginRow(70, 70, 70, 70, 70)
        ' A one-cell row acting as a section title between the header and the supply rows.
        rtf.DeclareCell(8000, Drawing.Color.Black.ToArgb())
        rtf.BeginCell(True)
        rtf.WriteString("Réseau Aller côté distribution ECS")
        rtf.EndCell()
        rtf.EndRow()

        ' Rows are numbered I + 1, so the first supply pipe is shown as 1; numbering restarts at 1
        ' for the return network.
        For I = 0 To Reseau._Tuyau.Count - 1
            With Reseau._Tuyau(I)
                rtf.BeginRow(70, 70, 70, 70, 70)

                ' Each data row declares its cells in the same order and widths as the header row,
                ' which keeps the columns aligned. Material names come from the Mat_Tuy value
                ' through the Select below.
                rtf.DeclareCell(800, Drawing.Color.Black.ToArgb())
                rtf.BeginCell(True)
                'Numéro de Tronçon
                rtf.WriteString((I + 1).ToString)
                rtf.EndCell()

                'Type de matériau
                Select Case .Mat
                    Case Mat_Tuy.Cuivre
                        Inter = "Cuivre"
                    Case Mat_Tuy.Acier_Galvanisé
                        Inter = "Acier Galva."
                    Case Mat_Tuy.PER
                        Inter = "PER"
                    Case Mat_Tuy.Multi_Couche
                        Inter = "Multicouche"
                    Case Mat_Tuy.PVC_Chloré
                        Inter = "PVC-C"
                End Select

                rtf.DeclareCell(1200, Drawing.Color.Black.ToArgb())
                rtf.BeginCell(True)
                rtf.WriteString(Inter)
                rtf.EndCell()

                'Diamètre nominal
                rtf.DeclareCell(650, Drawing.Color.Black.ToArgb())
                rtf.BeginCell(True)
                rtf.WriteString(.Nom)
                rtf.EndCell()

                'Longueur de tronçon
                rtf.DeclareCell(1200, Drawing.Color.Black.ToArgb())
                rtf.BeginCell(True)
                rtf.WriteString(.L.ToString("#0.00"))
                rtf.EndCell()

                'Pertes singulières
                rtf.DeclareCell(1200, Drawing.Color.Black.ToArgb())
                rtf.BeginCell(True)
                rtf.WriteString(.PdcLoc.ToString("#0.000"))
                rtf.EndCell()

                'Epaisseur d'isolant
                rtf.DeclareCell(650, Drawing.Color.Black.ToArgb())
                rtf.BeginCell(True)
                ' Insulation thickness is stored in metres and multiplied by 1000 to match the "ep
                ' (mm)" header.
                rtf.WriteString((.Isol_ep * 1000).ToString("#0.0"))
                rtf.EndCell()

                'λ d'isolant
                rtf.DeclareCell(1000, Drawing.Color.Black.ToArgb())
                rtf.BeginCell(True)
                rtf.WriteString(.Isol_λ.ToString("#0.000"))
                rtf.EndCell()

                'Température de l'environnement
                rtf.DeclareCell(650, Drawing.Color.Black.ToArgb())
                rtf.BeginCell(True)
                rtf.WriteString(.Isol_T.ToString("#0.0"))
                rtf.EndCell()

                'Perte thermique du tronçon
                rtf.DeclareCell(650, Drawing.Color.Black.ToArgb())
                rtf.BeginCell(True)
                ' Length times per-metre loss gives the section loss in W; summed over both
                ' networks, this column equals the total printed in section 2.
                rtf.WriteString((.L * .Pth).ToString("#0.0"))
                rtf.EndCell()

                rtf.EndRow()

            End With

        Next
        ' Second section title; the rows that follow read _TuyauR with the same cell layout as the
        ' supply rows.
        rtf.BeginRow(70, 70, 70, 70, 70)
        rtf.DeclareCell(8000, Drawing.Color.Black.ToArgb())
        rtf.BeginCell(True)
        rtf.WriteString("Réseau Retour côté boucle ECS")
        rtf.EndCell()
        rtf.EndRow()


        '-------------------------------------------------------------------------------
        'Affichage des caractéristiques du réseau allant du point le plus éloigné
        ' au retour boucle
        '-------------------------------------------------------------------------------
        For I = 0 To Reseau._TuyauR.Count - 1
            ' The return network is listed from index 0 upward in its stored order.
            With Reseau._TuyauR(I)
                rtf.BeginRow(70, 70, 70, 70, 70)
                rtf.DeclareCell(800, Drawing.Color.Black.ToArgb())
                rtf.BeginCell(True)
                'Numéro de Tronçon
                rtf.WriteString((I + 1).ToString)
                rtf.EndCell()

                'Type de matériau
                Select Case .Mat
                    Case Mat_Tuy.Cuivre
                        Inter = "Cuivre"
                    Case Mat_Tuy.Acier_Galvanisé
                        Inter = "Acier Galva."
                    Case Mat_Tuy.PER
                        Inter = "PER"
                    Case Mat_Tuy.Multi_Couche
                        Inter = "Multicouche"
                    Case Mat_Tuy.PVC_Chloré
                        Inter = "PVC-C"
                End Select

                rtf.DeclareCell(1200, Drawing.Color.Black.ToArgb())
                rtf.BeginCell(True)
                rtf.WriteString(Inter)
                rtf.EndCell()

                'Diamètre nominal
                rtf.DeclareCell(650, Drawing.Color.Black.ToArgb())
                rtf.BeginCell(True)
                rtf.WriteString(.Nom)
                rtf.EndCell()

                'Longueur de tronçon
                rtf.DeclareCell(1200, Drawing.Color.Black.ToArgb())
                rtf.BeginCell(True)
                rtf.WriteString(.L.ToString("#0.00"))
                rtf.EndCell()

                'Pertes singulières
                rtf.DeclareCell(1200, Drawing.Color.Black.ToArgb())
                rtf.BeginCell(True)
                rtf.WriteString(.PdcLoc.ToString("#0.000"))
                rtf.EndCell()

                'Epaisseur d'isolant
                rtf.DeclareCell(650, Drawing.Color.Black.ToArgb())
                rtf.BeginCell(True)
                rtf.WriteString((.Isol_ep * 1000).ToString("#0.0"))
                rtf.EndCell()

                'λ d'isolant
                rtf.DeclareCell(1000, Drawing.Color.Black.ToArgb())
                rtf.BeginCell(True)
                rtf.WriteString(.Isol_λ.ToString("#0.000"))
                rtf.EndCell()

                'Température de l'environnement
                rtf.DeclareCell(650, Drawing.Color.Black.ToArgb())
                rtf.BeginCell(True)
                rtf.WriteString(.Isol_T.ToString("#0.0"))
                rtf.EndCell()

                'Perte thermique du tronçon
                rtf.DeclareCell(650, Drawing.Color.Black.ToArgb())
                rtf.BeginCell(True)
                rtf.WriteString((.L * .Pth).ToString("#0.0"))
                rtf.EndCell()

                rtf.EndRow()

            End With

        Next

        ' Closes the group opened at the start of this routine, so the font size 8 set here does
        ' not spill into the rest of the note.
        rtf.WriteEndGroup()

    End Sub

End Module
