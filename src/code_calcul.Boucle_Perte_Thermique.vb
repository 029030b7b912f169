Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Partial Module code_calcul


    ''' <summary>
    ''' Totals each section's heat loss (Pth * L) together with all losses downstream of it, on the
    ''' supply pipes then on the return pipes. Pipe numbers are 1-based, list indices 0-based, hence
    ''' every "- 1".
    ''' </summary>
    Private Sub Cumul_Perte_thermique_tronçon()

        ''----------------------------------------
        ''remise à zéro du cumul

        Dim Ic As Integer
        Dim Kc As Integer
        Dim I As Integer
        Dim j As Integer
        Dim k As Integer
        Dim kk As Integer
        Dim m As Integer
        Dim p_th_Cumul As Double
        Dim p_th_Cumul_int As Double
        Dim Col_Dep(0 To 1) As Integer
        Dim Col_Ok(Reseau.Collecteur_D_Nbre) As Boolean
        Dim Col_Ok_R(Reseau.Collecteur_R_Nbre) As Boolean
        Dim Col_Indice(Reseau.Collecteur_D_Nbre) As Integer
        Dim Col_Indice_R(Reseau.Collecteur_R_Nbre) As Integer

        With Reseau
            ''-----------------------------------------------
            'départ

            For Ic = 1 To .Collecteur_D_Nbre
                Col_Ok(Ic) = False
                Col_Indice(Ic) = -1
            Next Ic
            ''-----------------------------------------------
            'retour
            For Ic = 1 To .Collecteur_R_Nbre
                Col_Ok_R(Ic) = False
                Col_Indice_R(Ic) = -1
            Next Ic
            ' Every later step adds into PthCumul with +=, so without this reset a second run
            ' would double the totals.
            For Each Ligne As Tuyau In ._Tuyau
                Ligne.PthCumul = 0
            Next

            For Each Ligne As Tuyau In ._TuyauR
                Ligne.PthCumul = 0
            Next

        End With
        With Reseau._Tuyau
            ' Collectors are taken from last to first, so collector 1 is handled last. Its climb
            ' reads PthCumul of side branches with i_colonne = 0 as finished totals.
            For Ic = Reseau.Collecteur_D_Nbre To 1 Step -1
                I = Reseau.Collecteur_Ex(Ic)
                ' Kc is the number of columns leaving the collector end; with none, only the
                ' collector's own loss is counted.
                Kc = .Item(I - 1).Tronçon_Aval.Count

                'pour chaque tronçon
                For j = 1 To Kc
                    'trouver le numéro de tuyau
                    k = .Item(I - 1).Tronçon_Aval(j - 1) - 1
                    'remonter dans les conduites jusqu'à la 1ère connue
                    If .Item(k).Tete_Colonne Then
                        'le tronçon amont est connu
                        kk = k
                    Else
                        'le tronçon amont est inconnu
                        'cherche l'indice du tronçon de tête de colonne

                        For Each Ligne As Tuyau In Reseau._Tuyau
                            ' Only the first section flagged as head of this column is used.
                            If Ligne.i_colonne = .Item(k).i_colonne And Ligne.Tete_Colonne = True Then
                                kk = .IndexOf(Ligne)
                                Exit For
                            End If
                        Next
                    End If

                    'cumul des pertes de tête par tronçon intermédiaire


                    p_th_Cumul_int = 0
                    ' The walk ends only on reaching the collector end, so each column must link
                    ' back to it through Tronçon_Amont(0).
                    While kk <> (I - 1)

                        ' Running sum from the column head upward: sections losing 2 then 3 get 2
                        ' and 5 added, and the collector end gets 2 + 3 = 5.
                        p_th_Cumul_int += .Item(kk).Pth * .Item(kk).L
                        .Item(kk).PthCumul += p_th_Cumul_int
                        .Item(I - 1).PthCumul += .Item(kk).Pth * .Item(kk).L


                        kk = .Item(kk).Tronçon_Amont(0) - 1
                    End While
                Next
                ''----------------
                ' cumul + Pth du tronçon

                '' + Branche parallèle

                .Item(I - 1).PthCumul += .Item(I - 1).Pth * .Item(I - 1).L

                'cumul de la perte initiale sur le 1er tronçon
                p_th_Cumul = .Item(I - 1).PthCumul


                'si le tronçon de la colonne est le 1er
                If Ic = 1 Then
                    ' Collector 1 climbs to pipe 1, adding at each junction the branches it did
                    ' not come from.
                    Do
                        'recherche du tr amont

                        m = I
                        I = .Item(I - 1).Tronçon_Amont(0)
                        ' A first upstream number of 0 means the network origin has been passed.
                        If I = 0 Then Exit Do


                        ' A single downstream branch is the one just climbed, so only the
                        ' section's own loss is added below.
                        If .Item(I - 1).Tronçon_Aval.Count = 1 Then
                        Else
                            For j = 1 To .Item(I - 1).Tronçon_Aval.Count
                                'trouver le numéro de tuyau
                                k = .Item(I - 1).Tronçon_Aval(j - 1) - 1

                                'ajout des pertes par dérivation
                                If k <> m - 1 Then

                                    'le tronçon amont est connu => 1ere connu remonté
                                    If .Item(k).i_colonne = 0 Then
                                        ' Branches outside any column already hold their total,
                                        ' filled by a collector handled earlier.
                                        p_th_Cumul += .Item(k).PthCumul

                                    Else
                                        'le tronçon amont est inconnu => 1ere connu remonté

                                        'cherche l'indice du tronçon de tête de colonne

                                        For Each Ligne As Tuyau In Reseau._Tuyau
                                            If Ligne.i_colonne = .Item(k).i_colonne And Ligne.Tete_Colonne = True Then
                                                kk = .IndexOf(Ligne)
                                                Exit For
                                            End If
                                        Next

                                        p_th_Cumul_int = 0

                                        While kk <> (I - 1)

                                            p_th_Cumul_int += .Item(kk).Pth * .Item(kk).L

                                            .Item(kk).PthCumul += p_th_Cumul_int

                                            kk = .Item(kk).Tronçon_Amont(0) - 1
                                        End While

                                        ' Unlike the first column pass, this total goes into the
                                        ' running sum, not straight into a collector end.
                                        p_th_Cumul += p_th_Cumul_int
                                    End If


                                End If

                            Next j
                        End If
                        ' Assignment, not addition: amounts left here by earlier collectors' final
                        ' climbs are replaced by the total gathered on this walk.
                        .Item(I - 1).PthCumul = p_th_Cumul + .Item(I - 1).Pth * .Item(I - 1).L
                        'cumul de la perte initiale sur le 1er tronçon
                        p_th_Cumul = .Item(I - 1).PthCumul


                    Loop Until I = 1


                Else

                    ' When the collector end is already its own origin section, the climb straight
                    ' to pipe 1 below is all that is needed.
                    If I <> Reseau.Collecteur_Or(Ic) Then

                        'recherche du tr amont
                        Do

                            m = I
                            I = .Item(I - 1).Tronçon_Amont(0)


                            If .Item(I - 1).Tronçon_Aval.Count = 1 Then
                            Else
                                For j = 1 To .Item(I - 1).Tronçon_Aval.Count
                                    'trouver le numéro de tuyau
                                    k = .Item(I - 1).Tronçon_Aval(j - 1) - 1

                                    'ajout des pertes par dérivation
                                    If k <> m - 1 Then

                                        'le tronçon amont est connu => 1ere connu remonté
                                        If .Item(k).i_colonne = 0 Then
                                            p_th_Cumul += .Item(k).PthCumul
                                        Else


                                            'le tronçon amont est inconnu => 1ere connu remonté
                                            'cherche l'indice du tronçon de tête de colonne

                                            For Each Ligne As Tuyau In Reseau._Tuyau
                                                If Ligne.i_colonne = .Item(k).i_colonne And Ligne.Tete_Colonne = True Then
                                                    kk = .IndexOf(Ligne)
                                                    Exit For
                                                End If
                                            Next
                                            p_th_Cumul_int = 0

                                            While kk <> (I - 1)

                                                p_th_Cumul_int += .Item(kk).Pth * .Item(kk).L

                                                .Item(kk).PthCumul += p_th_Cumul_int

                                                kk = .Item(kk).Tronçon_Amont(0) - 1
                                            End While

                                            p_th_Cumul += p_th_Cumul_int


                                        End If


                                    End If

                                Next j
                            End If
                            ' Same rule as for collector 1: the section gets the branches gathered
                            ' so far plus its own loss.
                            .Item(I - 1).PthCumul = p_th_Cumul + .Item(I - 1).Pth * .Item(I - 1).L
                            'cumul de la perte initiale sur le 1er tronçon
                            p_th_Cumul = .Item(I - 1).PthCumul


                        Loop Until I = Reseau.Collecteur_Or(Ic)
                    End If
                    ' From this collector's origin down to pipe 1, every section gains this
                    ' collector's total. It is added, so shared main sections carry the sum of all
                    ' collectors that join them.
                    Do
                        I = .Item(I - 1).Tronçon_Amont(0)
                        .Item(I - 1).PthCumul += p_th_Cumul
                    Loop Until I = 1
                End If

            Next


        End With

        With Reseau._TuyauR

            ' Return pipes mirror the supply side with upstream and downstream swapped: loss is
            ' carried along Tronçon_Aval toward pipe 1.
            For Ic = Reseau.Collecteur_R_Nbre To 1 Step -1
                I = Reseau.Collecteur_Ex_R(Ic)
                ' On the return side the columns reach the collector end through its upstream
                ' links.
                Kc = .Item(I - 1).Tronçon_Amont.Count

                'pour chaque tronçon
                For j = 1 To Kc
                    'trouver le numéro de tuyau
                    k = .Item(I - 1).Tronçon_Amont(j - 1) - 1
                    'remonter dans les conduites jusqu'à la 1ère connue
                    If .Item(k).Tronçon_Amont.Count = 0 Then
                        'le tronçon amont est connu
                        kk = k
                    Else
                        'le tronçon amont est inconnu
                        'cherche l'indice du tronçon de tête de colonne

                        For Each Ligne As Tuyau In Reseau._TuyauR
                            ' Heads are found by having no upstream pipe rather than by the
                            ' Tete_Colonne flag.
                            If Ligne.i_colonne = .Item(k).i_colonne And Ligne.Tronçon_Amont.Count = 0 Then
                                kk = .IndexOf(Ligne)
                                Exit For
                            End If
                        Next
                    End If

                    'cumul des pertes de tête par tronçon intermédiaire


                    p_th_Cumul_int = 0
                    While kk <> (I - 1)

                        p_th_Cumul_int += .Item(kk).Pth * .Item(kk).L

                        .Item(kk).PthCumul += p_th_Cumul_int

                        .Item(I - 1).PthCumul += .Item(kk).Pth * .Item(kk).L


                        ' Climbing on the return side follows the first downstream link.
                        kk = .Item(kk).Tronçon_Aval(0) - 1
                    End While

                Next
                ''----------------
                ' cumul du tronçon


                '' + Branche parallèle
                .Item(I - 1).PthCumul += .Item(I - 1).Pth * .Item(I - 1).L

                'cumul de la perte initiale sur le 1er tronçon
                p_th_Cumul = .Item(I - 1).PthCumul


                'si le tronçon de la colonne est le 1er
                If Ic = 1 Then
                    Do
                        'recherche du tr amont

                        m = I
                        ' A first downstream number of 0 ends the climb before pipe 1.
                        I = .Item(I - 1).Tronçon_Aval(0)
                        If I = 0 Then Exit Do


                        ' A single inflow is the section just climbed from; nothing else joins
                        ' here.
                        If .Item(I - 1).Tronçon_Amont.Count = 1 Then
                        Else
                            For j = 1 To .Item(I - 1).Tronçon_Amont.Count
                                'trouver le numéro de tuyau
                                k = .Item(I - 1).Tronçon_Amont(j - 1) - 1

                                'ajout des pertes par dérivation
                                If k <> m - 1 Then

                                    If .Item(k).i_colonne = 0 Then
                                        'le tronçon amont est connu
                                        p_th_Cumul += .Item(k).PthCumul

                                    Else
                                        'le tronçon amont est inconnu
                                        'cherche l'indice du tronçon de tête de colonne

                                        For Each Ligne As Tuyau In Reseau._TuyauR
                                            If Ligne.i_colonne = .Item(k).i_colonne And Ligne.Tronçon_Amont.Count = 0 Then
                                                kk = .IndexOf(Ligne)
                                                Exit For
                                            End If
                                        Next

                                        p_th_Cumul_int = 0

                                        While kk <> (I - 1)

                                            p_th_Cumul_int += .Item(kk).Pth * .Item(kk).L

                                            .Item(kk).PthCumul += p_th_Cumul_int

                                            kk = .Item(kk).Tronçon_Aval(0) - 1
                                        End While

                                        p_th_Cumul += p_th_Cumul_int
                                    End If

                                End If

                            Next j
                        End If
                        ' Replaces any value left by earlier collectors, as on the supply side.
                        .Item(I - 1).PthCumul = p_th_Cumul + .Item(I - 1).Pth * .Item(I - 1).L
                        'cumul de la perte initiale sur le 1er tronçon
                        p_th_Cumul = .Item(I - 1).PthCumul


                    Loop Until I = 1


                Else

                    ' Skipped when the collector end is its own origin.
                    If I <> Reseau.Collecteur_Or_R(Ic) Then

                        'recherche du tr amont
                        Do


                            m = I
                            I = .Item(I - 1).Tronçon_Aval(0)


                            If .Item(I - 1).Tronçon_Amont.Count = 1 Then
                            Else
                                For j = 1 To .Item(I - 1).Tronçon_Amont.Count
                                    'trouver le numéro de tuyau
                                    k = .Item(I - 1).Tronçon_Amont(j - 1) - 1

                                    'ajout des pertes par dérivation
                                    If k <> m - 1 Then

                                        If .Item(k).i_colonne = 0 Then
                                            'le tronçon amont est connu
                                            p_th_Cumul += .Item(k).PthCumul
                                        Else


                                            'le tronçon amont est inconnu
                                            'cherche l'indice du tronçon de tête de colonne

                                            For Each Ligne As Tuyau In Reseau._TuyauR
                                                If Ligne.i_colonne = .Item(k).i_colonne And Ligne.Tronçon_Amont.Count = 0 Then
                                                    kk = .IndexOf(Ligne)
                                                    Exit For
                                                End If
                                            Next
                                            p_th_Cumul_int = 0

                                            While kk <> (I - 1)

                                                p_th_Cumul_int += .Item(kk).Pth * .Item(kk).L

                                                .Item(kk).PthCumul += p_th_Cumul_int

                                                kk = .Item(kk).Tronçon_Aval(0) - 1
                                            End While

                                            p_th_Cumul += p_th_Cumul_int

                                        End If

                                    End If

                                Next j
                            End If

                            .Item(I - 1).PthCumul = p_th_Cumul + .Item(I - 1).Pth * .Item(I - 1).L
                            'cumul de la perte initiale sur le 1er tronçon
                            p_th_Cumul = .Item(I - 1).PthCumul


                        Loop Until I = Reseau.Collecteur_Or_R(Ic)

                    End If
                    ' Adds this return collector's total to every section from its origin to pipe
                    ' 1.
                    Do
                        I = .Item(I - 1).Tronçon_Aval(0)
                        .Item(I - 1).PthCumul += p_th_Cumul
                    Loop Until I = 1
                End If
            Next
        End With


    End Sub

End Module
