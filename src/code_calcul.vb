' Builds the sizing table of a water distribution network as RTF while computing, for each pipe,
' its appliance count, raw flow, simultaneity coefficient, probable flow, velocity and internal
' diameter. The single private method first writes a sentence naming the pipe materials and a
' ten-column header row. It then walks each riser from its head pipe toward the root, carrying
' totals from pipe to pipe. Last, it handles each collector from its end pipe back to its origin,
' adding the totals of downstream pipes. Results are stored back into the shared
' General.Reseau._Tuyau list, so the collector passes depend on the riser passes having filled
' their pipes first. Pipe references in Tronçon_Amont, Tronçon_Aval, Collecteur_Ex, Collecteur_Or
' and Exut_Type are 1-based, while the list itself is indexed from 0.
Imports To_Rtf.RtfAnsiTextWriter


Partial Module code_calcul
    ''' <summary>
    ''' Locals are shared by all three passes: i is a 0-based list index in the riser passes and
    ''' during the collector walk, but holds the 1-based pipe number from Collecteur_Ex just before
    ''' it. Y_p, ØE_Max and Vitesse are recomputed for each row before use.
    ''' </summary>
    Private Sub Calcul_debit_ES_Tuyauterie(ByRef Verif As Boolean, ByRef rtf As RtfAnsiTextWriter)
        Dim Str As String = String.Empty
        Dim m As Integer
        Dim i As Integer
        Dim icamont As Integer
        Dim colonne As Integer
        Dim j As Integer
        Dim Y_p As Double
        ' Takes the Ø_int of the last outlet matched anywhere in this method and is never cleared
        ' between pipes, so a pipe with at most one appliance and no outlet of its own is sized
        ' from an outlet found on an earlier pipe.
        Dim Øcalculé As Double
        Dim Vitesse As Double
        Dim ØE_Max As Double
        Dim tr As Tuyau


        Str = "Réseau constitué de "

        ' Every paragraph and table row below sits inside this one RTF group, which is closed only
        ' after the last collector.
        rtf.WriteStartGroup()
        rtf.NewParagraph()
        rtf.FontSize = 10

        ' The sentence starts from the material of the first pipe; an empty pipe list fails here
        ' on index 0.
        Select Case General.Reseau._Tuyau(0).Mat
            Case Mat_Tuy.Cuivre
                Str = Str & "tuyauteries en cuivre"
            Case Mat_Tuy.Acier_Galvanisé
                Str = Str & "tuyauteries en acier galvanisé"
            Case Mat_Tuy.PER
                Str = Str & "tuyauteries en PER"
            Case Mat_Tuy.Multi_Couche
                Str = Str & "tuyauteries en multicouche"
        End Select

        ' Only the first pipe whose material differs from pipe 0 is named, then Exit For stops the
        ' scan, so at most two materials appear: copper first and PER at index 3 gives
        ' "tuyauteries en cuivre et en PER".
        For m = 2 To General.Reseau._Tuyau.Count
            If General.Reseau._Tuyau(m - 1).Mat <> General.Reseau._Tuyau(0).Mat Then

                Select Case General.Reseau._Tuyau(m - 1).Mat
                    Case Mat_Tuy.Cuivre
                        Str = Str & " et en cuivre"
                    Case Mat_Tuy.Acier_Galvanisé
                        Str = Str & " et en galvanisé"
                    Case Mat_Tuy.PER
                        Str = Str & " et en PER"
                    Case Mat_Tuy.Multi_Couche
                        Str = Str & " et en multicouche"

                End Select
                Exit For
            End If
        Next


        rtf.WriteString(Str)
        rtf.NewLine()
        rtf.NewParagraph()
        rtf.FontSize = 8
        ' Ten header cells of width 1000 each; the riser and collector title rows later use one
        ' cell of width 10000 so the title spans the whole table.
        rtf.BeginRow(70, 70, 70, 70, 70)
        rtf.DeclareCell(1000, Color.Black, VerticalAlign.Top, 10, 10, 10, 10)
        rtf.BeginCell(True)
        rtf.WriteString("Tronçon")
        rtf.EndCell()
        rtf.DeclareCell(1000, Color.Black, VerticalAlign.Top, 10, 10, 10, 10)
        rtf.BeginCell(True)
        rtf.WriteString("Tr. Aval")
        rtf.EndCell()
        rtf.DeclareCell(1000, Color.Black, VerticalAlign.Top, 10, 10, 10, 10)
        rtf.BeginCell(True)
        rtf.WriteString("Tr. Amont")
        rtf.EndCell()
        rtf.DeclareCell(1000, Color.Black, VerticalAlign.Top, 10, 10, 10, 10)
        rtf.BeginCell(True)
        rtf.WriteString("Nb appareils")
        rtf.EndCell()
        rtf.DeclareCell(1000, Color.Black, VerticalAlign.Top, 10, 10, 10, 10)
        rtf.BeginCell(True)
        rtf.WriteString("Q brut (l/s)")
        rtf.EndCell()
        rtf.DeclareCell(1000, Color.Black, VerticalAlign.Top, 10, 10, 10, 10)
        rtf.BeginCell(True)
        rtf.WriteString("(Y) coef. Simult.")
        rtf.EndCell()
        rtf.DeclareCell(1000, Color.Black, VerticalAlign.Top, 10, 10, 10, 10)
        rtf.BeginCell(True)
        rtf.WriteString("Q prob (l/s)")
        rtf.EndCell()
        rtf.DeclareCell(1000, Color.Black, VerticalAlign.Top, 10, 10, 10, 10)
        rtf.BeginCell(True)
        rtf.WriteString("V (m/s)")
        rtf.EndCell()
        rtf.DeclareCell(1000, Color.Black, VerticalAlign.Top, 10, 10, 10, 10)
        rtf.BeginCell(True)
        rtf.WriteString("Ø int (mm)")
        rtf.EndCell()

        rtf.DeclareCell(1000, Color.Black, VerticalAlign.Top, 10, 10, 10, 10)
        rtf.BeginCell(True)
        rtf.WriteString("Ø retenue")
        rtf.EndCell()


        rtf.EndRow()

        ' Risers are numbered from 1 to Têt_Colon_Nbre and each one is handled from its head pipe
        ' toward the root.
        For colonne = 1 To General.Reseau.Têt_Colon_Nbre

            'localisation du tronçon amont sur la colonne
            For Each elem As Tuyau In General.Reseau._Tuyau
                ' The first pipe on this riser flagged as head is taken; if none matches, i keeps
                ' its previous value, which is 0 before the first riser.
                If elem.i_colonne = colonne And elem.Tete_Colonne = True Then
                    i = General.Reseau._Tuyau.IndexOf(elem)
                    Exit For
                End If
            Next

            ' The head pipe is the only one on the riser whose totals start from its own outlets
            ' alone; every later pipe on the riser starts from the totals of the pipe before it.
            tr = General.Reseau._Tuyau.Item(i)

            'calcul du nb réel d'appareils + du Q bruts du tronçon
            For j = 1 To tr.Exut_nbType.Count
                'localisation de l'exutoire
                For Each el As Exutoire In General.Exutoires
                    ' Exut_Type holds 1-based positions in General.Exutoires, and Exut_nbType
                    ' holds the matching count at the same index. Appliances and flow scale with
                    ' the count, but Yind is added once per outlet type. All three are added onto
                    ' the pipe's totals, which Initialisation_Distribution resets before each run.
                    If tr.Exut_Type(j - 1) = General.Exutoires.IndexOf(el) + 1 Then
                        Øcalculé = el.Ø_int

                        ' Appliances scale with the outlet count: an outlet type with App_nb 2
                        ' used 3 times adds 6 appliances.
                        tr.Appareils_Nbre += el.App_nb * tr.Exut_nbType(j - 1)

                        ' Cold water adds Q_ES and hot water adds Q_EC; any other model leaves
                        ' Qbrut as it was, while appliances and Yind are still added.
                        Select Case General.Reseau.Modele_Calcul

                            Case Modele_de_Calcul.EauFroide
                                tr.Qbrut += el.Q_ES * tr.Exut_nbType(j - 1)

                            Case Modele_de_Calcul.EauChaude
                                tr.Qbrut += el.Q_EC * tr.Exut_nbType(j - 1)
                        End Select

                        tr.Yind += el.Yind

                        Exit For
                    End If
                Next
            Next

            ' Up to 5 appliances no simultaneity is applied: the probable flow equals the raw flow
            ' and the coefficient reported is 1.
            Select Case tr.Appareils_Nbre

                Case Is <= 5
                    tr.Qprob = tr.Qbrut
                    Y_p = 1

                    ' With more than one appliance the diameter comes from the summed Yind; with
                    ' one or none it is the outlet's own internal diameter, held in Øcalculé.
                    If tr.Appareils_Nbre > 1 Then
                        tr.Øint = Diam_Exutoire(tr.Yind)
                    Else
                        tr.Øint = Øcalculé
                    End If
                    tr.Øint = Determination_diametre(tr.Øint, tr.Mat)

                ' Above 5 appliances the summed Yind chooses between sizing from Diam_Exutoire
                ' with a flow check, or sizing from the flow and the pipe's velocity limit.
                Case Is > 5
                    Select Case tr.Yind
                        Case Is < 15
                            tr.Øint = Diam_Exutoire(tr.Yind)
                            ' The coefficient falls with the square root of the appliance count:
                            ' Ycoef 1 and 17 appliances give 0.8 / 4 = 0.2, so a raw 2 l/s becomes
                            ' 0.4 l/s.
                            Y_p = General.Reseau.Ycoef * 0.8 / (tr.Appareils_Nbre - 1) ^ 0.5
                            tr.Qprob = Y_p * tr.Qbrut
                            ØE_Max = Math.Sqrt(tr.Qprob * 4 / 1000 / (2 * Math.PI))
                            ' ØE_Max is sqrt(4Q / (π · 2)) with Q converted from l/s to m³/s, the
                            ' diameter in metres that carries the flow at 2 m/s; 0.4 l/s gives
                            ' about 0.016 m. The larger diameter wins, and when ØE_Max wins the
                            ' coefficient column shows the summed Yind instead of Y_p.
                            If ØE_Max > tr.Øint Then
                                tr.Øint = ØE_Max
                                Y_p = tr.Yind
                            End If
                            tr.Øint = Determination_diametre(tr.Øint, tr.Mat)

                        Case Else
                            ' From a Yind of 15 upward, Calcul_diametre sizes the pipe from the
                            ' probable flow, its velocity limit and material, with no comparison
                            ' against ØE_Max.
                            Y_p = General.Reseau.Ycoef * 0.8 / (tr.Appareils_Nbre - 1) ^ 0.5
                            tr.Qprob = Y_p * tr.Qbrut
                            tr.Øint = Calcul_diametre(tr.Qprob, tr.Vlimit, tr.Mat)

                    End Select
            End Select

            ' An imposed diameter replaces the computed one after Determination_diametre, so it is
            ' used as given, and the label below is built from it.
            If tr.Øimposée = True Then
                tr.Øint = tr.Øimp
            End If
            tr.Nom = libel_diametre(tr.Øint, tr.Mat)

            ' The imposed flow is applied after the diameter is chosen, so it changes only the
            ' printed flow and the velocity, not the diameter.
            If tr.Qimposée = True Then
                tr.Qprob = (tr.Qimp * 1000)
            End If


            ' One full-width title row opens each riser, then the head pipe's own row follows.
            rtf.BeginRow(70, 70, 70, 70, 70)
            rtf.DeclareCell(10000, Color.Black, VerticalAlign.Top, 10, 10, 10, 10)
            rtf.BeginCell(True)
            rtf.WriteString("Colonne n°" & colonne.ToString)
            rtf.EndCell()
            rtf.EndRow()

            rtf.BeginRow(70, 70, 70, 70, 70)
            rtf.DeclareCell(1000, Color.Black, VerticalAlign.Top, 10, 10, 10, 10)
            rtf.BeginCell(True)
            ' Pipe numbers are shown 1-based; the head has no downstream pipe on the riser, so
            ' that column is written as not applicable.
            rtf.WriteString((i + 1).ToString)
            rtf.EndCell()
            rtf.DeclareCell(1000, Color.Black, VerticalAlign.Top, 10, 10, 10, 10)
            rtf.BeginCell(True)
            rtf.WriteString("S.O.")
            rtf.EndCell()
            rtf.DeclareCell(1000, Color.Black, VerticalAlign.Top, 10, 10, 10, 10)
            rtf.BeginCell(True)
            rtf.WriteString(tr.Tronçon_Amont(0).ToString)
            rtf.EndCell()
            rtf.DeclareCell(1000, Color.Black, VerticalAlign.Top, 10, 10, 10, 10)
            rtf.BeginCell(True)
            ' The "#" format prints nothing for a zero count.
            rtf.WriteString(tr.Appareils_Nbre.ToString("#"))
            rtf.EndCell()
            rtf.DeclareCell(1000, Color.Black, VerticalAlign.Top, 10, 10, 10, 10)
            rtf.BeginCell(True)
            rtf.WriteString(tr.Qbrut.ToString("#0.00"))
            rtf.EndCell()
            ' For 5 appliances or fewer the head row shows the coefficient but writes NA for
            ' probable flow and velocity, so the two rows below still total ten cells.
            If tr.Appareils_Nbre <= 5 Then
                rtf.DeclareCell(1000, Color.Black, VerticalAlign.Top, 10, 10, 10, 10)
                rtf.BeginCell(True)
                rtf.WriteString(Y_p.ToString("#0.000"))
                rtf.EndCell()
                rtf.DeclareCell(1000, Color.Black, VerticalAlign.Top, 10, 10, 10, 10)
                rtf.BeginCell(True)
                rtf.WriteString("NA")
                rtf.EndCell()
                rtf.DeclareCell(1000, Color.Black, VerticalAlign.Top, 10, 10, 10, 10)
                rtf.BeginCell(True)
                rtf.WriteString("NA")
                rtf.EndCell()

            Else
                rtf.DeclareCell(1000, Color.Black, VerticalAlign.Top, 10, 10, 10, 10)
                rtf.BeginCell(True)
                rtf.WriteString(Y_p.ToString("#0.000"))
                rtf.EndCell()
                rtf.DeclareCell(1000, Color.Black, VerticalAlign.Top, 10, 10, 10, 10)
                rtf.BeginCell(True)
                rtf.WriteString(tr.Qprob.ToString("#0.00"))
                rtf.EndCell()

                ' Velocity in m/s is the flow in l/s divided by the section in m² and by 1000: 0.4
                ' l/s in a 0.016 m pipe (section about 0.000201 m²) gives about 1.99 m/s.
                Vitesse = tr.Qprob / (((tr.Øint ^ 2) * Math.PI) / 4) / 1000
                rtf.DeclareCell(1000, Color.Black, VerticalAlign.Top, 10, 10, 10, 10)
                rtf.BeginCell(True)
                rtf.WriteString(Vitesse.ToString("#0.00"))
                rtf.EndCell()
            End If
            rtf.DeclareCell(1000, Color.Black, VerticalAlign.Top, 10, 10, 10, 10)
            rtf.BeginCell(True)
            ' Øint is held in metres and shown in millimetres with one decimal.
            rtf.WriteString((tr.Øint * 1000).ToString("#0.0"))
            rtf.EndCell()
            rtf.DeclareCell(1000, Color.Black, VerticalAlign.Top, 10, 10, 10, 10)
            rtf.BeginCell(True)
            rtf.WriteString((tr.Nom).ToString)
            rtf.EndCell()
            rtf.EndRow()

            ' Only the local reference is cleared; the results stay in the list entry, where the
            ' next pipe reads them through icamont.
            tr = Nothing

            'remontée de la colonne calcul descendant
            Do

                ' icamont keeps the pipe just written so the next pipe toward the root can copy
                ' its totals.
                icamont = i

                ' Only the first entry of Tronçon_Amont is followed; it is 1-based, hence the
                ' decrement below.
                i = General.Reseau._Tuyau(icamont).Tronçon_Amont(0)

                i -= 1
                ' A Tronçon_Amont of 0 marks the root: the riser reaches it with no collector.
                If i < 0 Then Exit Do

                Dim troncon As Tuyau = General.Reseau._Tuyau(i)

                ' The walk stops at the first pipe that belongs to another riser, which leaves the
                ' rest of the path to the collector passes.
                If troncon.i_colonne = colonne Then
                    ' Totals are carried, not summed from scratch: a head with 6 appliances and
                    ' 0.9 l/s followed by a pipe with 2 appliances of 0.1 l/s each gives 8
                    ' appliances and 1.1 l/s.
                    troncon.Appareils_Nbre = General.Reseau._Tuyau(icamont).Appareils_Nbre
                    troncon.Qbrut = General.Reseau._Tuyau(icamont).Qbrut
                    troncon.Yind = General.Reseau._Tuyau(icamont).Yind
                    'calcul du nb réel d'appareils + du Q bruts du tronçon
                    For j = 1 To troncon.Exut_nbType.Count
                        'localisation de l'exutoire
                        For Each el As Exutoire In General.Exutoires
                            If troncon.Exut_Type(j - 1) = General.Exutoires.IndexOf(el) + 1 Then
                                Øcalculé = el.Ø_int

                                troncon.Appareils_Nbre += el.App_nb * troncon.Exut_nbType(j - 1)

                                Select Case General.Reseau.Modele_Calcul

                                    Case Modele_de_Calcul.EauFroide
                                        troncon.Qbrut += el.Q_ES * troncon.Exut_nbType(j - 1)

                                    Case Modele_de_Calcul.EauChaude
                                        troncon.Qbrut += el.Q_EC * troncon.Exut_nbType(j - 1)
                                End Select

                                troncon.Yind += el.Yind

                                Exit For
                            End If
                        Next
                    Next

                    Select Case troncon.Appareils_Nbre

                        ' The same sizing rules as for the head pipe apply; the first
                        ' Diam_Exutoire result is replaced by the If just below.
                        Case Is <= 5
                            troncon.Qprob = troncon.Qbrut
                            Y_p = 1
                            troncon.Øint = Diam_Exutoire(troncon.Yind)
                            If troncon.Appareils_Nbre > 1 Then
                                troncon.Øint = Diam_Exutoire(troncon.Yind)
                            Else
                                troncon.Øint = Øcalculé
                            End If
                            troncon.Øint = Determination_diametre(troncon.Øint, troncon.Mat)

                        Case Is > 5
                            Select Case troncon.Yind
                                Case Is < 15
                                    troncon.Øint = Diam_Exutoire(troncon.Yind)
                                    Y_p = General.Reseau.Ycoef * 0.8 / (troncon.Appareils_Nbre - 1) ^ 0.5
                                    troncon.Qprob = Y_p * troncon.Qbrut
                                    ØE_Max = Math.Sqrt(troncon.Qprob * 4 / 1000 / (2 * Math.PI))
                                    If ØE_Max > troncon.Øint Then
                                        troncon.Øint = ØE_Max
                                        Y_p = troncon.Yind
                                    End If
                                    troncon.Øint = Determination_diametre(troncon.Øint, troncon.Mat)

                                Case Else
                                    Y_p = General.Reseau.Ycoef * 0.8 / (troncon.Appareils_Nbre - 1) ^ 0.5
                                    troncon.Qprob = Y_p * troncon.Qbrut
                                    troncon.Øint = Calcul_diametre(troncon.Qprob, troncon.Vlimit, troncon.Mat)

                            End Select
                    End Select


                    ' Imposed values override in the same order as for the head: diameter first,
                    ' then flow, with the label built last.
                    If troncon.Øimposée = True Then
                        troncon.Øint = troncon.Øimp
                    End If

                    If troncon.Qimposée = True Then
                        troncon.Qprob = (troncon.Qimp * 1000)
                    End If


                    troncon.Nom = libel_diametre(troncon.Øint, troncon.Mat)


                    rtf.BeginRow(70, 70, 70, 70, 70)
                    rtf.DeclareCell(1000, Color.Black, VerticalAlign.Top, 10, 10, 10, 10)
                    rtf.BeginCell(True)
                    ' Riser rows name the pipe just before as the downstream pipe, and unlike the
                    ' head row they always print coefficient, probable flow and velocity.
                    rtf.WriteString((i + 1).ToString)
                    rtf.EndCell()
                    rtf.DeclareCell(1000, Color.Black, VerticalAlign.Top, 10, 10, 10, 10)
                    rtf.BeginCell(True)
                    rtf.WriteString((icamont + 1).ToString)
                    rtf.EndCell()
                    rtf.DeclareCell(1000, Color.Black, VerticalAlign.Top, 10, 10, 10, 10)
                    rtf.BeginCell(True)
                    rtf.WriteString(troncon.Tronçon_Amont(0).ToString)
                    rtf.EndCell()
                    rtf.DeclareCell(1000, Color.Black, VerticalAlign.Top, 10, 10, 10, 10)
                    rtf.BeginCell(True)
                    rtf.WriteString(troncon.Appareils_Nbre.ToString("#"))
                    rtf.EndCell()
                    rtf.DeclareCell(1000, Color.Black, VerticalAlign.Top, 10, 10, 10, 10)
                    rtf.BeginCell(True)
                    rtf.WriteString(troncon.Qbrut.ToString("#0.00"))
                    rtf.EndCell()
                    rtf.DeclareCell(1000, Color.Black, VerticalAlign.Top, 10, 10, 10, 10)
                    rtf.BeginCell(True)
                    rtf.WriteString(Y_p.ToString("#0.000"))
                    rtf.EndCell()
                    rtf.DeclareCell(1000, Color.Black, VerticalAlign.Top, 10, 10, 10, 10)
                    rtf.BeginCell(True)
                    rtf.WriteString(troncon.Qprob.ToString("#0.00"))
                    rtf.EndCell()

                    Vitesse = troncon.Qprob / (((troncon.Øint ^ 2) * Math.PI) / 4) / 1000
                    rtf.DeclareCell(1000, Color.Black, VerticalAlign.Top, 10, 10, 10, 10)
                    rtf.BeginCell(True)
                    rtf.WriteString(Vitesse.ToString("#0.00"))
                    rtf.EndCell()

                    rtf.DeclareCell(1000, Color.Black, VerticalAlign.Top, 10, 10, 10, 10)
                    rtf.BeginCell(True)
                    rtf.WriteString((troncon.Øint * 1000).ToString("#0.0"))
                    rtf.EndCell()
                    rtf.DeclareCell(1000, Color.Black, VerticalAlign.Top, 10, 10, 10, 10)
                    rtf.BeginCell(True)
                    rtf.WriteString((troncon.Nom).ToString)
                    rtf.EndCell()
                    rtf.EndRow()

                    ' The pipe's results remain in the list for the collector passes, which read
                    ' them through Tronçon_Aval.
                    troncon = Nothing

                Else
                    Exit Do
                End If
            Loop

        Next

        ' Collectors run from the highest number down, so a collector whose downstream pipes sit
        ' on a higher-numbered collector finds their totals already computed.
        For colonne = General.Reseau.Collecteur_D_Nbre To 1 Step -1

            rtf.BeginRow(70, 70, 70, 70, 70)
            rtf.DeclareCell(10000, Color.Black, VerticalAlign.Top, 10, 10, 10, 10)
            rtf.BeginCell(True)
            rtf.WriteString("Collecteur " & colonne.ToString)
            rtf.EndCell()
            rtf.EndRow()

            'localisation du tronçon Aval du collecteur
            i = General.Reseau.Collecteur_Ex(colonne)
            ' Collecteur_Ex gives the 1-based number of the collector's end pipe, and icamont is
            ' its 0-based list index.
            icamont = i - 1
            Dim troncon As Tuyau = General.Reseau._Tuyau(icamont)

            ' The collector's totals are its own outlets and its downstream pipes: in a network with no
            ' branch, pipe 1 also ends the riser, whose pass has already filled them.
            troncon.Appareils_Nbre = 0
            troncon.Qbrut = 0
            troncon.Yind = 0

            'calcul du nb réel d'appareils + du Q bruts du collecteur
            For j = 1 To General.Reseau._Tuyau(icamont).Exut_nbType.Count
                'localisation de l'exutoire
                For Each el As Exutoire In General.Exutoires
                    If troncon.Exut_Type(j - 1) = General.Exutoires.IndexOf(el) + 1 Then
                        Øcalculé = el.Ø_int
                        troncon.Appareils_Nbre += el.App_nb * troncon.Exut_nbType(j - 1)

                        Select Case General.Reseau.Modele_Calcul
                            Case Modele_de_Calcul.EauFroide
                                troncon.Qbrut += el.Q_ES * troncon.Exut_nbType(j - 1)

                            Case Modele_de_Calcul.EauChaude
                                troncon.Qbrut += el.Q_EC * troncon.Exut_nbType(j - 1)
                        End Select

                        troncon.Yind += el.Yind

                        Exit For
                    End If
                Next

            Next

            ' The end pipe then adds the totals of every pipe listed in Tronçon_Aval, 1-based
            ' hence the minus one: own outlets of 2 appliances plus a riser pipe holding 8 gives
            ' 10.
            For j = 1 To troncon.Tronçon_Aval.Count
                Dim k As Integer = General.Reseau._Tuyau(icamont).Tronçon_Aval(j - 1) - 1
                troncon.Appareils_Nbre += General.Reseau._Tuyau(k).Appareils_Nbre
                troncon.Qbrut += General.Reseau._Tuyau(k).Qbrut
                troncon.Yind += General.Reseau._Tuyau(k).Yind
            Next

            ' Sizing follows the same rules as on the risers, now on the combined totals.
            Select Case troncon.Appareils_Nbre

                Case Is <= 5
                    troncon.Qprob = troncon.Qbrut
                    Y_p = 1
                    troncon.Øint = Diam_Exutoire(troncon.Yind)
                    If troncon.Appareils_Nbre > 1 Then
                        troncon.Øint = Diam_Exutoire(troncon.Yind)
                    Else
                        troncon.Øint = Øcalculé
                    End If
                    troncon.Øint = Determination_diametre(troncon.Øint, troncon.Mat)

                Case Is > 5
                    Select Case troncon.Yind
                        Case Is < 15
                            troncon.Øint = Diam_Exutoire(troncon.Yind)
                            Y_p = General.Reseau.Ycoef * 0.8 / (troncon.Appareils_Nbre - 1) ^ 0.5
                            troncon.Qprob = Y_p * troncon.Qbrut
                            ØE_Max = Math.Sqrt(troncon.Qprob * 4 / 1000 / (2 * Math.PI))
                            If ØE_Max > troncon.Øint Then
                                troncon.Øint = ØE_Max
                                Y_p = troncon.Yind
                            End If
                            troncon.Øint = Determination_diametre(troncon.Øint, troncon.Mat)

                        Case Else
                            Y_p = General.Reseau.Ycoef * 0.8 / (troncon.Appareils_Nbre - 1) ^ 0.5
                            troncon.Qprob = Y_p * troncon.Qbrut
                            troncon.Øint = Calcul_diametre(troncon.Qprob, troncon.Vlimit, troncon.Mat)

                    End Select
            End Select

            If troncon.Øimposée = True Then
                troncon.Øint = troncon.Øimp
            End If

            If troncon.Qimposée = True Then
                troncon.Qprob = (troncon.Qimp * 1000)
            End If

            troncon.Nom = libel_diametre(troncon.Øint, troncon.Mat)

            rtf.BeginRow(70, 70, 70, 70, 70)
            rtf.DeclareCell(1000, Color.Black, VerticalAlign.Top, 10, 10, 10, 10)
            rtf.BeginCell(True)
            ' i already holds the 1-based pipe number here, so it is printed without adding 1.
            rtf.WriteString((i).ToString)
            rtf.EndCell()
            rtf.DeclareCell(1000, Color.Black, VerticalAlign.Top, 10, 10, 10, 10)
            rtf.BeginCell(True)
            rtf.WriteString(" - ")
            rtf.EndCell()
            rtf.DeclareCell(1000, Color.Black, VerticalAlign.Top, 10, 10, 10, 10)
            rtf.BeginCell(True)
            rtf.WriteString(troncon.Tronçon_Amont(0).ToString)
            rtf.EndCell()
            rtf.DeclareCell(1000, Color.Black, VerticalAlign.Top, 10, 10, 10, 10)
            rtf.BeginCell(True)
            rtf.WriteString(troncon.Appareils_Nbre.ToString("#"))
            rtf.EndCell()
            rtf.DeclareCell(1000, Color.Black, VerticalAlign.Top, 10, 10, 10, 10)
            rtf.BeginCell(True)
            rtf.WriteString(troncon.Qbrut.ToString("#0.00"))
            rtf.EndCell()
            rtf.DeclareCell(1000, Color.Black, VerticalAlign.Top, 10, 10, 10, 10)
            rtf.BeginCell(True)
            rtf.WriteString(Y_p.ToString("#0.000"))
            rtf.EndCell()
            rtf.DeclareCell(1000, Color.Black, VerticalAlign.Top, 10, 10, 10, 10)
            rtf.BeginCell(True)
            rtf.WriteString(troncon.Qprob.ToString("#0.00"))
            rtf.EndCell()

            Vitesse = troncon.Qprob / (((troncon.Øint ^ 2) * Math.PI) / 4) / 1000
            rtf.DeclareCell(1000, Color.Black, VerticalAlign.Top, 10, 10, 10, 10)
            rtf.BeginCell(True)
            rtf.WriteString(Vitesse.ToString("#0.00"))
            rtf.EndCell()

            rtf.DeclareCell(1000, Color.Black, VerticalAlign.Top, 10, 10, 10, 10)
            rtf.BeginCell(True)
            rtf.WriteString((troncon.Øint * 1000).ToString("#0.0"))
            rtf.EndCell()
            rtf.DeclareCell(1000, Color.Black, VerticalAlign.Top, 10, 10, 10, 10)
            rtf.BeginCell(True)
            rtf.WriteString((troncon.Nom).ToString)
            rtf.EndCell()
            rtf.EndRow()

            troncon = Nothing
            ' When the origin of the collector is its end pipe, the collector is a single pipe and
            ' the walk toward its origin is skipped.
            If General.Reseau.Collecteur_Or(colonne) = icamont + 1 Then
                Continue For
            End If

            'remontée du collecteur : calcul descendant

            i = General.Reseau._Tuyau(icamont).Tronçon_Amont(0)
            ' i starts as a 1-based reference and is turned into a list index at the top of each
            ' pass; when the pipe lies on another collector, i is not reassigned, so the next pass
            ' examines the pipe one index lower.
            Do
                i -= 1
                If i < 0 Then
                    Exit Do
                End If

                Dim tron As Tuyau = General.Reseau._Tuyau(i)

                ' Only pipes on the same collector as its end pipe are computed and written.
                If tron.collecteur = General.Reseau._Tuyau(icamont).collecteur Then

                    'calcul du nb réel d'appareils + du Q bruts du tronçon
                    For j = 1 To General.Reseau._Tuyau(i).Exut_nbType.Count
                        'localisation de l'exutoire
                        For Each el As Exutoire In General.Exutoires
                            If tron.Exut_Type(j - 1) = General.Exutoires.IndexOf(el) + 1 Then
                                Øcalculé = el.Ø_int
                                ' Unlike the end pipe, these totals are not zeroed here, so
                                ' outlets and downstream totals are added onto what the pipe
                                ' already holds.
                                tron.Appareils_Nbre += el.App_nb * tron.Exut_nbType(j - 1)

                                Select Case General.Reseau.Modele_Calcul
                                    Case Modele_de_Calcul.EauFroide
                                        tron.Qbrut += el.Q_ES * tron.Exut_nbType(j - 1)

                                    Case Modele_de_Calcul.EauChaude
                                        tron.Qbrut += el.Q_EC * tron.Exut_nbType(j - 1)
                                End Select

                                tron.Yind += el.Yind

                                Exit For
                            End If
                        Next
                    Next

                    ' Each downstream pipe's totals are added, so flow builds up from the end pipe
                    ' toward the origin as the walk moves through the collector.
                    For j = 1 To tron.Tronçon_Aval.Count
                        Dim k As Integer = General.Reseau._Tuyau(i).Tronçon_Aval(j - 1)
                        tron.Appareils_Nbre += General.Reseau._Tuyau(k - 1).Appareils_Nbre
                        tron.Qbrut += General.Reseau._Tuyau(k - 1).Qbrut
                        tron.Yind += General.Reseau._Tuyau(k - 1).Yind
                    Next

                    ' Same sizing rules again: no simultaneity up to 5 appliances, otherwise Y_p
                    ' with either the ØE_Max check or the velocity-limit sizing.
                    Select Case tron.Appareils_Nbre

                        Case Is <= 5
                            tron.Qprob = tron.Qbrut
                            Y_p = 1
                            tron.Øint = Diam_Exutoire(tron.Yind)
                            If tron.Appareils_Nbre > 1 Then
                                tron.Øint = Diam_Exutoire(tron.Yind)
                            Else
                                tron.Øint = Øcalculé
                            End If
                            tron.Øint = Determination_diametre(tron.Øint, tron.Mat)

                        Case Is > 5
                            Select Case tron.Yind
                                Case Is < 15
                                    tron.Øint = Diam_Exutoire(tron.Yind)
                                    Y_p = General.Reseau.Ycoef * 0.8 / (tron.Appareils_Nbre - 1) ^ 0.5
                                    tron.Qprob = Y_p * tron.Qbrut
                                    ØE_Max = Math.Sqrt(tron.Qprob * 4 / 1000 / (2 * Math.PI))
                                    If ØE_Max > tron.Øint Then
                                        tron.Øint = ØE_Max
                                        Y_p = tron.Yind
                                    End If
                                    tron.Øint = Determination_diametre(tron.Øint, tron.Mat)

                                Case Else
                                    Y_p = General.Reseau.Ycoef * 0.8 / (tron.Appareils_Nbre - 1) ^ 0.5
                                    tron.Qprob = Y_p * tron.Qbrut
                                    tron.Øint = Calcul_diametre(tron.Qprob, tron.Vlimit, tron.Mat)

                            End Select
                    End Select


                    If tron.Øimposée = True Then
                        tron.Øint = tron.Øimp
                    End If

                    If tron.Qimposée = True Then
                        tron.Qprob = (tron.Qimp * 1000)
                    End If

                    tron.Nom = libel_diametre(tron.Øint, tron.Mat)


                    rtf.BeginRow(70, 70, 70, 70, 70)
                    rtf.DeclareCell(1000, Color.Black, VerticalAlign.Top, 10, 10, 10, 10)
                    rtf.BeginCell(True)
                    ' Collector rows show a dash in the downstream column, since a pipe may have
                    ' several entries in Tronçon_Aval.
                    rtf.WriteString((i + 1).ToString)
                    rtf.EndCell()
                    rtf.DeclareCell(1000, Color.Black, VerticalAlign.Top, 10, 10, 10, 10)
                    rtf.BeginCell(True)
                    rtf.WriteString(" - ")
                    rtf.EndCell()
                    rtf.DeclareCell(1000, Color.Black, VerticalAlign.Top, 10, 10, 10, 10)
                    rtf.BeginCell(True)
                    rtf.WriteString(tron.Tronçon_Amont(0).ToString)
                    rtf.EndCell()
                    rtf.DeclareCell(1000, Color.Black, VerticalAlign.Top, 10, 10, 10, 10)
                    rtf.BeginCell(True)
                    rtf.WriteString(tron.Appareils_Nbre.ToString("#"))
                    rtf.EndCell()
                    rtf.DeclareCell(1000, Color.Black, VerticalAlign.Top, 10, 10, 10, 10)
                    rtf.BeginCell(True)
                    rtf.WriteString(tron.Qbrut.ToString("#0.00"))
                    rtf.EndCell()
                    rtf.DeclareCell(1000, Color.Black, VerticalAlign.Top, 10, 10, 10, 10)
                    rtf.BeginCell(True)
                    rtf.WriteString(Y_p.ToString("#0.000"))
                    rtf.EndCell()
                    rtf.DeclareCell(1000, Color.Black, VerticalAlign.Top, 10, 10, 10, 10)
                    rtf.BeginCell(True)
                    rtf.WriteString(tron.Qprob.ToString("#0.00"))
                    rtf.EndCell()

                    Vitesse = tron.Qprob / (((tron.Øint ^ 2) * Math.PI) / 4) / 1000
                    rtf.DeclareCell(1000, Color.Black, VerticalAlign.Top, 10, 10, 10, 10)
                    rtf.BeginCell(True)
                    rtf.WriteString(Vitesse.ToString("#0.00"))
                    rtf.EndCell()

                    rtf.DeclareCell(1000, Color.Black, VerticalAlign.Top, 10, 10, 10, 10)
                    rtf.BeginCell(True)
                    rtf.WriteString((tron.Øint * 1000).ToString("#0.0"))
                    rtf.EndCell()
                    rtf.DeclareCell(1000, Color.Black, VerticalAlign.Top, 10, 10, 10, 10)
                    rtf.BeginCell(True)
                    rtf.WriteString((tron.Nom).ToString)
                    rtf.EndCell()
                    rtf.EndRow()

                    ' The walk ends once the collector's origin pipe, compared as a 1-based
                    ' number, has been written.
                    If General.Reseau.Collecteur_Or(colonne) = i + 1 Then
                        Exit Do
                    End If
                    ' The next reference is 1-based and becomes a list index through the decrement
                    ' at the top of the loop.
                    i = tron.Tronçon_Amont(0)
                End If
                ' The local is cleared on every pass, whether or not the pipe belonged to the
                ' collector.
                tron = Nothing
            Loop
        Next

        ' Closes the group opened before the material sentence, after every riser and collector
        ' row has been written.
        rtf.WriteEndGroup()

    End Sub


End Module
