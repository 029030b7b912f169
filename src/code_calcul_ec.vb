' Builds the RTF calculation note for sizing a domestic cold or hot water network, saves it to
' disk and returns the saved file's path through note_de_calcul. Control runs in order through the
' shared Reseau, Exutoires and Aff objects. It prints the header and hypotheses, then sizes each
' outlet group, then hands the same writer to Calcul_debit_ES_Tuyauterie and
' Pertes_de_charge_Reseau_EF_ECS so they append sections 3 and 4. Verif starts True and may be
' cleared by those two calls. A failure in pipe sizing stops the routine before any file is
' written.
Imports System.Math
Imports System.String
Imports EF_ECS.General
Imports To_Rtf

Partial Module code_calcul

    ''' <summary>
    ''' Verif is reset to True on entry, so it reflects only this run. note_de_calcul is output only
    ''' and is assigned only when the routine reaches the file-writing step.
    ''' </summary>
    Public Sub Plomberie_EF(ByRef Verif As Boolean, ByRef note_de_calcul As String)
        Verif = True


        'création de la note de calcul '
        Dim texte As String
        ' d_int holds a fixture's minimum inner diameter in metres. a is the collective
        ' simultaneity coefficient, e is the probable flow in L/s, and pdc_totale is the summed
        ' head loss of the common components in mCE.
        Dim a, pdc_totale, d_int, e As Double
        ' The RTF writer renders into this in-memory StringWriter, and its text is only copied to
        ' disk at the end.
        Dim sw As New System.IO.StringWriter()
        Dim rtfw1 As New RtfAnsiTextWriter(sw, _
        New Font(FontFamily.GenericSerif, 12, FontStyle.Regular))

        ' Formatting is stateful on the writer: 16 pt for the title, 12 pt for section headings
        ' and 10 pt for body text. Each block sets the properties back after writing.
        rtfw1.Bold = True
        rtfw1.FontSize = 16
        rtfw1.Underline = True
        With Reseau
            ' The network's distribution data is initialised before anything reads Modele_Calcul
            ' or the pressure and loss values below.
            .Initialisation_Distribution()
            Select Case .Modele_Calcul
                Case Modele_de_Calcul.EauFroide
                    rtfw1.WriteString("Note de calcul de dimensionnement de réseau eau froide sanitaire")
                Case Modele_de_Calcul.EauChaude
                    rtfw1.WriteString("Note de calcul de dimensionnement de réseau eau chaude sanitaire")
            End Select

            rtfw1.NewLine()
            rtfw1.Bold = False
            rtfw1.FontSize = 10
            rtfw1.Underline = False
            rtfw1.NewParagraph()
            ' The note is stamped with the current local date and time, formatted to the machine's
            ' culture.
            rtfw1.WriteString("Note de calcul du : " & DateTime.Now.ToLongDateString() & " " & DateTime.Now.ToLongTimeString())
            rtfw1.NewLine()
            rtfw1.WriteString("Rédacteur : " & Aff.Redacteur)
            rtfw1.NewLine()
            rtfw1.WriteString("Chantier : " & Aff.Chantier)
            rtfw1.NewLine()
            rtfw1.WriteString("Logiciel : Calculette Plomberie version " & My.Application.Info.Version.ToString & "   2013 - " & DateTime.Now.Year.ToString())
            rtfw1.NewLine()
            rtfw1.NewLine()
            rtfw1.FontSize = 12
            rtfw1.Bold = True
            rtfw1.Underline = True
            rtfw1.WriteString("1 - Rappel des hypothèses")
            rtfw1.Bold = False
            rtfw1.FontSize = 10
            rtfw1.Underline = False
            rtfw1.NewLine()
            rtfw1.NewLine()
            rtfw1.WriteString("Codes de calculs:")
            rtfw1.NewLine()
            rtfw1.WriteString("-  Débits suivant DTU 60.11 d'octobre 1988")
            rtfw1.NewLine()
            rtfw1.WriteString("-  Coefficients de simultanéité suivant DTU ")
            ' This is an exact Double comparison, so only a coefficient of exactly 1 is reported
            ' as having no correction.
            If .Ycoef = 1 Then
                rtfw1.WriteString("sans coefficient de correction (= 1).")
                rtfw1.NewLine()
            Else
                rtfw1.WriteString("avec coefficient de correction pris égal à " & .Ycoef.ToString("0.00"))
                rtfw1.NewLine()
            End If

            rtfw1.WriteString("-  Dimensions minimales des tuyauteries sur tronçons individuels suivant DTU")
            rtfw1.NewLine()
            rtfw1.WriteString("Résultat à obtenir:")
            rtfw1.NewLine()
            rtfw1.WriteString("-  Pression résiduelle en sortie de la robinetterie la plus défavorisée: ")
            ' Pr_ES is in metres of water column and is shown in bar by dividing by 10, so 20.0
            ' mCE prints as 2.00 bar.
            rtfw1.WriteString(.Pr_ES.ToString("#0.0") & " mCE (" & (.Pr_ES / 10).ToString("#0.00") & " bar)")
            rtfw1.NewLine()
            rtfw1.NewLine()
            rtfw1.Bold = True
            rtfw1.Underline = True
            rtfw1.WriteString("Schéma type du réseau")
            rtfw1.NewLine()
            rtfw1.Bold = False
            rtfw1.Underline = False
            rtfw1.NewLine()
            rtfw1.FontSize = 12
            rtfw1.Bold = True
            rtfw1.Underline = True
            rtfw1.WriteString("2 - Calcul des exutoires")
            rtfw1.Bold = False
            rtfw1.Underline = False
            rtfw1.FontSize = 10
            rtfw1.NewLine()


            ' Each outlet group is numbered from 1 by its position in Exutoires, and IndexOf
            ' returns the first matching position.
            For Each Exu As Exutoire In Exutoires
                ' Initialisation must run before the group's Yind, Q_ES, Q_EC and App_nb are read
                ' below.
                Exu.Initialisation()
                rtfw1.NewLine()
                rtfw1.WriteString("Exutoire de type n°" & (Exutoires.IndexOf(Exu) + 1).ToString & " comprenant:")
                rtfw1.NewLine()

                ' Each fixture type with a count of at least 1 is listed with its individual
                ' supply diameter. d_int is overwritten in mm/1000 each time, so it ends as the
                ' diameter of the last listed type in this check order. For example, 12 mm becomes
                ' 0.012 m. If a group lists no fixture, d_int keeps the value from the previous
                ' group.
                If Not Exu._Baignoire_Nb < 1 Then
                    rtfw1.WriteString("---- " & Exu._Baignoire_Nb.ToString & " baignoire(s) - Ø alim individuelle intérieur mini: " & (Exu._Baignoire.Ø_int).ToString("#") & " mm.")
                    d_int = Exu._Baignoire.Ø_int / 1000
                    rtfw1.NewLine()
                End If
                If Not Exu._Bidet_nb < 1 Then
                    rtfw1.WriteString("---- " & Exu._Bidet_nb.ToString & " bidet(s) - Ø alim individuelle intérieur mini: " & (Exu._Bidet.Ø_int).ToString("#") & " mm.")
                    d_int = Exu._Bidet.Ø_int / 1000
                    rtfw1.NewLine()
                End If
                If Not Exu._douche_nb < 1 Then
                    rtfw1.WriteString("---- " & Exu._douche_nb.ToString & " douche(s) - Ø alim individuelle intérieur mini: " & (Exu._douche.Ø_int).ToString("#") & " mm.")
                    d_int = Exu._douche.Ø_int / 1000
                    rtfw1.NewLine()
                End If
                If Not Exu._Evier_nb < 1 Then
                    rtfw1.WriteString("---- " & Exu._Evier_nb.ToString & " évier(s) - Ø alim individuelle intérieur mini: " & (Exu._Evier.Ø_int).ToString("#") & " mm.")
                    d_int = Exu._Evier.Ø_int / 1000
                    rtfw1.NewLine()
                End If
                If Not Exu._lavabo_nb < 1 Then
                    rtfw1.WriteString("---- " & Exu._lavabo_nb.ToString & " lavabo(s) - Ø alim individuelle intérieur mini: " & (Exu._lavabo.Ø_int).ToString("#") & " mm.")
                    d_int = Exu._lavabo.Ø_int / 1000
                    rtfw1.NewLine()
                End If
                If Not Exu._lavemain_nb < 1 Then
                    rtfw1.WriteString("---- " & Exu._lavemain_nb.ToString & " lave-main(s) - Ø alim individuelle intérieur mini: " & (Exu._lavemain.Ø_int).ToString("#") & " mm.")
                    d_int = Exu._lavemain.Ø_int / 1000
                    rtfw1.NewLine()
                End If
                If Not Exu._Lave_Linge_nb < 1 Then
                    rtfw1.WriteString("---- " & Exu._Lave_Linge_nb.ToString & " Lave_Linge(s) - Ø alim individuelle intérieur mini: " & (Exu._Lave_Linge.Ø_int).ToString("#") & " mm.")
                    d_int = Exu._Lave_Linge.Ø_int / 1000
                    rtfw1.NewLine()
                End If
                If Not Exu._Lave_vaisselle_nb < 1 Then
                    rtfw1.WriteString("---- " & Exu._Lave_vaisselle_nb.ToString & " Lave-vaisselle(s) - Ø alim individuelle intérieur mini: " & (Exu._Lave_vaisselle.Ø_int).ToString("#") & " mm.")
                    d_int = Exu._Lave_vaisselle.Ø_int / 1000
                    rtfw1.NewLine()
                End If
                If Not Exu._WC_Reservoir_nb < 1 Then
                    rtfw1.WriteString("---- " & Exu._WC_Reservoir_nb.ToString & " WC avec réservoir de chasse à usage individuel - Ø alim individuelle intérieur mini: " & (Exu._WC_Reservoir.Ø_int).ToString("#") & " mm.")
                    d_int = Exu._WC_Reservoir.Ø_int / 1000
                    rtfw1.NewLine()
                End If
                If Not Exu._WC_Reservoir_coll_nb < 1 Then
                    rtfw1.WriteString("---- " & Exu._WC_Reservoir_coll_nb.ToString & " WC avec réservoir de chasse à usage collectif - Ø alim individuelle intérieur mini: " & (Exu._WC_Reservoir_coll.Ø_int).ToString("#") & " mm.")
                    d_int = Exu._WC_Reservoir_coll.Ø_int / 1000
                    rtfw1.NewLine()
                End If
                If Not Exu._Timbre_Office_nb < 1 Then
                    rtfw1.WriteString("---- " & Exu._Timbre_Office_nb.ToString & " timbre d'office - Ø alim individuelle intérieur mini: " & (Exu._Timbre_Office.Ø_int).ToString("#") & " mm.")
                    d_int = Exu._Timbre_Office.Ø_int / 1000
                    rtfw1.NewLine()
                End If
                If Not Exu._Bac_a_Laver_nb < 1 Then
                    rtfw1.WriteString("---- " & Exu._Bac_a_Laver_nb.ToString & " Bac à Laver - Ø alim individuelle intérieur mini: " & (Exu._Bac_a_Laver.Ø_int).ToString("#") & " mm.")
                    d_int = Exu._Bac_a_Laver.Ø_int / 1000
                    rtfw1.NewLine()
                End If
                If Not Exu._Urinoir_nb < 1 Then
                    rtfw1.WriteString("---- " & Exu._Urinoir_nb.ToString & " urinoir(s) à robinet individuel - Ø alim individuelle intérieur mini: " & (Exu._Urinoir.Ø_int).ToString("#") & " mm.")
                    d_int = Exu._Urinoir.Ø_int / 1000
                    rtfw1.NewLine()
                End If
                If Not Exu._Poste_eau_nb < 1 Then
                    rtfw1.WriteString("---- " & Exu._Poste_eau_nb.ToString & " poste d'eau 1/2 - Ø alim individuelle intérieur mini: " & (Exu._Poste_eau.Ø_int).ToString("#") & " mm.")
                    d_int = Exu._Poste_eau.Ø_int / 1000
                    rtfw1.NewLine()
                End If
                If Not Exu._lavabo_Coll_nb < 1 Then
                    rtfw1.WriteString("---- " & Exu._lavabo_Coll_nb.ToString & " lavabos collectifs - Ø alim individuelle intérieur mini: " & (Exu._lavabo_Coll.Ø_int).ToString("#") & " mm.")
                    d_int = Exu._lavabo_Coll.Ø_int / 1000
                    rtfw1.NewLine()
                End If
                If Not Exu._Poste_eau_34_nb < 1 Then
                    rtfw1.WriteString("---- " & Exu._Poste_eau_34_nb.ToString & " poste d'eau 3/4 - Ø alim individuelle intérieur mini: " & (Exu._Poste_eau_34.Ø_int).ToString("#") & " mm.")
                    d_int = Exu._Poste_eau_34.Ø_int / 1000
                    rtfw1.NewLine()
                End If

                ' The group's simultaneity value selects the branch. Values up to and including 15
                ' use the individual-part rules, and anything above uses the collective-part
                ' rules.
                Select Case Exu.Yind
                    ' si la simultanéité > 15 on applique les parties collectives du DTU 60.11
                    Case Is <= 15
                        rtfw1.WriteString(" - coefficient simultanéité = " & Exu.Yind.ToString("#0.00") & " < 15 - Application des conditions de simultanéité des parties individuelles.")
                        rtfw1.NewLine()
                        ' The flow printed depends on the model. Cold water shows Q_ES and hot
                        ' water shows Q_EC, both in L/s.
                        Select Case Reseau.Modele_Calcul
                            Case Modele_de_Calcul.EauFroide
                                rtfw1.WriteString(" - débit brut total: " & Exu.Q_ES.ToString("#0.000") & " L/s.")
                                rtfw1.NewLine()
                            Case Modele_de_Calcul.EauChaude
                                rtfw1.WriteString(" - débit brut total: " & Exu.Q_EC.ToString("#0.000") & " L/s.")
                                rtfw1.NewLine()
                        End Select

                        ' A group with more than one appliance takes its diameter from
                        ' Diam_Exutoire based on Yind. Otherwise it reuses the single fixture's
                        ' d_int. The result is stored on the group in metres and printed in mm.
                        If Exu.App_nb > 1 Then
                            Exu.Ø_int = Diam_Exutoire(Exu.Yind)
                        Else
                            Exu.Ø_int = d_int
                        End If
                        rtfw1.WriteString(" - réseau terminal de diamètre intérieur minimum " & (Exu.Ø_int * 1000).ToString("#0.0") & " mm")
                    Case Else
                        rtfw1.WriteString(" - coefficient simultanéité = " & Exu.Yind.ToString("#0.00") & "  > 15 - Application des conditions de simultanéité des parties collectives.")
                        rtfw1.NewLine()
                        rtfw1.WriteString(" - vitesse limite de dimensionnement retenue: " & .VlimIndiv.ToString("#0.00") & " m/s")
                        rtfw1.NewLine()
                        ' a = Ycoef × 0.8 / √(App_nb − 1). With Ycoef = 1 and App_nb = 17, this
                        ' gives 0.8 / 4 = 0.200, and the probable flow e is a times the brute flow
                        ' of the active model.
                        a = .Ycoef * 0.8 / Pow(Exu.App_nb - 1, 0.5)
                        Select Case Reseau.Modele_Calcul
                            Case Modele_de_Calcul.EauFroide
                                e = a * Exu.Q_ES

                            Case Modele_de_Calcul.EauChaude
                                e = a * Exu.Q_EC
                        End Select
                        ' This line prints the collective coefficient a and its probable flow e.
                        ' The earlier line printed Yind, so the two differ.
                        rtfw1.WriteString(" - coefficient simultanéité = " & a.ToString("#0.000") & "  pour Qprob = " & e.ToString("#0.00") & "  L/s")
                        rtfw1.NewLine()
                        ' The diameter comes from D = √(4Q / (v·π)), with e converted from L/s to
                        ' m³/s and shown in mm. For e = 0.40 L/s and VlimIndiv = 1.5 m/s this
                        ' gives about 18.4 mm. This branch only prints the diameter and leaves
                        ' Exu.Ø_int unchanged.
                        rtfw1.WriteString(" - diamètre minimal intérieur: " & (Sqrt(4 * (e * 0.001) / (.VlimIndiv * PI)) * 1000).ToString("#0.0") & " mm")
                End Select

            Next
            rtfw1.NewLine()


            rtfw1.Bold = True
            rtfw1.FontSize = 12
            rtfw1.Underline = True
            rtfw1.WriteString("3 - Calcul des débits et dimensionnement des tuyauteries")
            rtfw1.Underline = False
            rtfw1.Bold = False
            rtfw1.FontSize = 10
            rtfw1.NewLine()
            rtfw1.NewLine()
            ' Pipe flows and sizes are written into the same writer. This call may set Verif to
            ' False.
            Calcul_debit_ES_Tuyauterie(Verif, rtfw1)

            ' On failure the routine returns here. No RTF file is written, and note_de_calcul
            ' keeps whatever value the caller passed in.
            If Verif = False Then
                Exit Sub
            End If

            ' The section 4 heading and the common-loss summary are written between
            ' WriteStartGroup and WriteEndGroup.
            rtfw1.WriteStartGroup()
            rtfw1.NewLine()
            rtfw1.Bold = True
            rtfw1.FontSize = 12
            rtfw1.Underline = True
            rtfw1.WriteString("4 - Calcul des pertes de charges et pressions statiques disponibles")
            rtfw1.Underline = False
            rtfw1.Bold = False
            rtfw1.FontSize = 10
            rtfw1.NewLine()
            rtfw1.WriteString("Pression disponible au raccordement réseau public :  " & .PrEntree.ToString("#0.0") & " mCE")
            rtfw1.NewLine()
            rtfw1.WriteString("Pression résiduelle exigée :  " & .Pr_ES.ToString("#0.0") & " mCE")
            rtfw1.NewLine()
            ' Every network sums the valve, meter, backflow preventer, filter and reducer head
            ' losses in mCE. For example, 1 + 2 + 1.5 + 0.5 + 0.5 gives 5.5 mCE.
            pdc_totale = .PdcVanne + .PdcCompteur + .PdcDisconnecteur + .PdcFiltre + .PdcReduc

            ' Hot water adds the loss of the ECS production equipment to the common total.
            If Reseau.Modele_Calcul = Modele_de_Calcul.EauChaude Then
                pdc_totale = pdc_totale + .PdcPrepECS
            End If

            rtfw1.WriteString("Perte de charge totale pour l’ensemble des éléments communs à toutes les colonnes (compteur, …) :  " & pdc_totale.ToString("#0.0") & " mCE.")
            rtfw1.NewLine()
            rtfw1.NewLine()
            rtfw1.WriteEndGroup()

            ' The common loss is handed to the per-riser pressure check, which appends its results
            ' to the note. Verif is not tested after this call, so the file is written whatever it
            ' returns.
            Pertes_de_charge_Reseau_EF_ECS(pdc_totale, Verif, rtfw1)
            Select Case .Modele_Calcul
                Case Modele_de_Calcul.EauFroide
                    ' The file name carries the model prefix and a timestamp formatted by
                    ' Mise_en_Forme, so successive notes get distinct names when the formatted
                    ' times differ.
                    note_de_calcul = "Ndc_EF_" & Mise_en_Forme(DateTime.Now) & ".rtf"
                Case Modele_de_Calcul.EauChaude
                    note_de_calcul = "Ndc_ECS_" & Mise_en_Forme(DateTime.Now) & ".rtf"
            End Select

            ' The RTF text is read from sw only after Generate, and the code relies on this order.
            rtfw1.Generate()
            texte = sw.ToString
            ' The bare file name is made into a full path by prefixing the result folder from
            ' Aff.msgResult. That full path is what the caller receives.
            note_de_calcul = Aff.msgResult & "\" & note_de_calcul
            ' WriteAllText creates the file or replaces an existing file of the same name.
            System.IO.File.WriteAllText(note_de_calcul, texte)

        End With

    End Sub
End Module
