Partial Public Class frmReseau_EF_ECS
    Inherits System.Windows.Forms.Form

#Region "Routines"

    ''' <summary>
    ''' Fills the outlet tab with the fixtures of a recorded outlet. i is the outlet's 1-based
    ''' number: it is lowered by one before indexing General.Exutoires, so passing 0 or a number
    ''' above the count fails on the first read. The blank-tab routine runs before any row is
    ''' filled, so the values set below override whatever it sets.
    ''' </summary>
    Private Sub Affichage_Exutoire_NON_vierge(i As Integer)

        ' n is the number of the next free row, not a count of fixtures. It starts at 1, and each
        ' fixture placed in row n moves it to n + 1. Example: with only _Bidet_nb and _Evier_nb
        ' above 0.1, the bidet goes in row 1, n becomes 2, the sink goes in row 2 and n ends at 3.
        Dim n = 1 'nombre d'appareil dejà enregistré 

        'on initie l'onglet exutoire 
        Affichage_Exutoire_vierge()
        'on affiche les données en place 
        'on charge la liste des appareils
        '=================================
        i = i - 1



        ' Fixture types are checked in this fixed order, and each one present takes the next free
        ' row. Rows are therefore packed from row 1 with no gaps, and their order follows this
        ' sequence of blocks. Moving a block changes which row its fixture lands in and which
        ' types are dropped once the eight rows are full. A count of 0.1 or less, zero included,
        ' counts as absent and uses no row.
        If General.Exutoires(i)._Baignoire_Nb > 0.1 Then
            ' The combo item index stands for the fixture type and is the same in every row:
            ' _Baignoire_Nb uses item 0, _Bidet_nb item 1, and so on up to _lavabo_Coll_nb with
            ' item 14. Every row's list must hold the same items in the same order, with at least
            ' 15 of them. Otherwise the row shows the wrong fixture name or the item lookup fails.
            Cb1App.Text = Cb1App.Items.Item(0).ToString
            ' The stored count is converted to Decimal for the NumericUpDown. Value throws when
            ' the number is outside the control's Minimum..Maximum. A stored count above a row's
            ' maximum therefore stops the reload part way, leaving the earlier rows filled and the
            ' later ones untouched.
            Nud1.Value = General.Exutoires(i)._Baignoire_Nb
            ' Bath is the first type checked, so it can only ever land in row 1.
            n = n + 1
        End If
        ' The bidet is the second type checked and uses combo item 1. Its row depends only on
        ' whether the bath was placed: after a bath it goes to row 2, and without one it moves up
        ' to row 1.
        If General.Exutoires(i)._Bidet_nb > 0.1 Then
            ' The k-th type checked can only see n from 1 to k. Only one type comes before the
            ' bidet, so n is 1 or 2 here and no later row can be reached.
            If n = 2 Then
                ' A row is made visible only when a fixture is placed in it. Rows that are never
                ' reached keep whatever visibility they had after the blank-tab routine.
                Btn2Moins.Visible = True
                ' Rows 2 to 7 each get both a minus and a plus button when filled. Only row 8 is
                ' filled without a plus button.
                Btn2Plus.Visible = True
                ' Both labels of row 2 are made visible. Nothing in this method sets their text,
                ' so they keep whatever text they already had.
                Lbl2.Visible = True
                lblnb2.Visible = True
                ' The list is shown before its text is set. Because of that order, row 2 is
                ' already visible if any later step in this branch throws.
                Cb2App.Visible = True
                ' The number box is the last of the six row-2 controls to be shown. All six are
                ' switched on together so the row never appears half built after a successful
                ' reload.
                Nud2.Visible = True

                ' The name is read from Cb2App's own item list, not from Cb1App's. Each row
                ' therefore takes the fixture name from its own copy of the list.
                Cb2App.Text = Cb2App.Items.Item(1).ToString
                ' If this assignment throws, row 2 is already visible and Cb2App already names a
                ' bidet. The tab is left showing the bidet with the number box's earlier value.
                Nud2.Value = General.Exutoires(i)._Bidet_nb

                ' When both the bath and the bidet are present, n leaves this block at 3, so the
                ' next present type starts in row 3.
                n = n + 1
            Else
                ' Row 1 gets no visibility change anywhere in this method, so it shows only if it
                ' was already visible.
                Cb1App.Text = Cb1App.Items.Item(1).ToString
                ' This branch runs only when n is 1, which means the bath was absent. The bidet
                ' then fills row 1 in its place.
                Nud1.Value = General.Exutoires(i)._Bidet_nb
                ' n becomes 2 here, just as the row-2 branch raises it to 3. Either way n stays
                ' one above the last filled row.
                n = n + 1
            End If

        End If
        ' Same placement rule as the bidet. With the shower as third type, n ranges from 1 to 3,
        ' so only rows 1 to 3 have branches.
        If General.Exutoires(i)._douche_nb > 0.1 Then
            ' n equal to 1 means that neither the bath nor the bidet was present, so the shower is
            ' the first fixture shown.
            If n = 1 Then
                ' Row 1 is filled without any visibility change, as in every row-1 branch of this
                ' method.
                Cb1App.Text = Cb1App.Items.Item(2).ToString
                ' A count such as 0.5 passes the test above 0.1 and is passed to the number box
                ' unrounded. How many decimals it shows depends on that control's settings.
                Nud1.Value = General.Exutoires(i)._douche_nb
                ' After this branch the shower holds row 1 and the next present type goes to row
                ' 2.
                n = n + 1
            ElseIf n = 2 Then
                ' Row 2 is reached here when exactly one of the bath and the bidet was present.
                Btn2Moins.Visible = True
                Btn2Plus.Visible = True
                Lbl2.Visible = True
                lblnb2.Visible = True
                Cb2App.Visible = True
                Nud2.Visible = True

                ' Item 2 is taken from Cb2App's list, so the shower name shown is that list's
                ' third entry.
                Cb2App.Text = Cb2App.Items.Item(2).ToString
                Nud2.Value = General.Exutoires(i)._douche_nb

                ' The shower in row 2 leaves n at 3.
                n = n + 1
            ElseIf n = 3 Then
                ' Row 3 is reached only when the bath and the bidet were both placed. This block
                ' is the first where row 3 can become visible.
                Btn3Moins.Visible = True
                Btn3Plus.Visible = True
                lbl3.Visible = True
                lblnb3.Visible = True
                Cb3App.Visible = True
                Nud3.Visible = True

                ' If the shower lands here, rows 1 and 2 hold the bath and the bidet, and the
                ' shower follows them in checking order.
                Cb3App.Text = Cb3App.Items.Item(2).ToString
                Nud3.Value = General.Exutoires(i)._douche_nb

                ' With the bath, bidet and shower all present, n leaves this block at 4.
                n = n + 1

            End If

        End If
        ' The sink is the fourth type and uses item 3. At most three types come before it, so n is
        ' at most 4 and the block has no Else: a sink is never skipped.
        If General.Exutoires(i)._Evier_nb > 0.1 Then
            ' Row 1 gets the sink only when the bath, bidet and shower were all absent.
            If n = 1 Then
                ' With no earlier fixture, this is the only row the tab shows after the reload,
                ' apart from rows that were already visible.
                Cb1App.Text = Cb1App.Items.Item(3).ToString
                Nud1.Value = General.Exutoires(i)._Evier_nb
                n = n + 1
            ElseIf n = 2 Then
                ' Example: with only a shower and a sink present, the shower fills row 1 and n
                ' becomes 2, so the sink lands here in row 2.
                Btn2Moins.Visible = True
                Btn2Plus.Visible = True
                Lbl2.Visible = True
                lblnb2.Visible = True
                Cb2App.Visible = True
                Nud2.Visible = True

                ' Row 2's list supplies item 3, the same item number the sink uses in every other
                ' row.
                Cb2App.Text = Cb2App.Items.Item(3).ToString
                Nud2.Value = General.Exutoires(i)._Evier_nb

                ' A sink in row 2 leaves n at 3, so at most one type before it was present.
                n = n + 1
            ElseIf n = 3 Then
                ' Row 3 takes the sink when two of the three earlier types were placed, for
                ' example the bath and the shower with no bidet.
                Btn3Moins.Visible = True
                Btn3Plus.Visible = True
                lbl3.Visible = True
                lblnb3.Visible = True
                Cb3App.Visible = True
                Nud3.Visible = True

                ' The sink's name in row 3 comes from Cb3App's list, item 3.
                Cb3App.Text = Cb3App.Items.Item(3).ToString
                Nud3.Value = General.Exutoires(i)._Evier_nb

                n = n + 1

            ElseIf n = 4 Then
                ' Row 4 can first become visible in this block, and only when the bath, bidet and
                ' shower were all placed before the sink.
                Btn4Moins.Visible = True
                Btn4Plus.Visible = True
                Lbl4.Visible = True
                lblnb4.Visible = True
                Cb4App.Visible = True
                Nud4.Visible = True

                ' Example: bath, bidet, shower and sink all present give rows 1 to 4 in that
                ' order, and this line names the sink in row 4.
                Cb4App.Text = Cb4App.Items.Item(3).ToString
                Nud4.Value = General.Exutoires(i)._Evier_nb

                ' n leaves at 5 after a sink in row 4, so the washbasin that follows can reach row
                ' 5 at most.
                n = n + 1

            End If

        End If
        ' The washbasin is fifth and uses item 4. Its branches reach n equal to 5, which needs all
        ' four earlier types. Like the blocks above it, it has no Else, so it always finds a row.
        If General.Exutoires(i)._lavabo_nb > 0.1 Then
            ' Row 1 here means none of the four earlier types had a count above 0.1.
            If n = 1 Then
                Cb1App.Text = Cb1App.Items.Item(4).ToString
                Nud1.Value = General.Exutoires(i)._lavabo_nb
                n = n + 1
            ElseIf n = 2 Then
                Btn2Moins.Visible = True
                Btn2Plus.Visible = True
                Lbl2.Visible = True
                lblnb2.Visible = True
                Cb2App.Visible = True
                Nud2.Visible = True

                ' Row 2 receives the washbasin when exactly one earlier type was placed.
                Cb2App.Text = Cb2App.Items.Item(4).ToString
                Nud2.Value = General.Exutoires(i)._lavabo_nb

                n = n + 1
            ElseIf n = 3 Then
                Btn3Moins.Visible = True
                Btn3Plus.Visible = True
                lbl3.Visible = True
                lblnb3.Visible = True
                Cb3App.Visible = True
                Nud3.Visible = True

                ' Row 3 receives it when two of the four earlier types were placed.
                Cb3App.Text = Cb3App.Items.Item(4).ToString
                Nud3.Value = General.Exutoires(i)._lavabo_nb

                n = n + 1

            ElseIf n = 4 Then
                ' Example: with the bath, bidet and sink present and no shower, n is 4 here, so
                ' the washbasin goes in row 4 and n becomes 5.
                Btn4Moins.Visible = True
                Btn4Plus.Visible = True
                Lbl4.Visible = True
                lblnb4.Visible = True
                Cb4App.Visible = True
                Nud4.Visible = True

                Cb4App.Text = Cb4App.Items.Item(4).ToString
                ' The stored washbasin count is written to row 4's number box only after that row
                ' is shown.
                Nud4.Value = General.Exutoires(i)._lavabo_nb

                ' After a washbasin in row 4, the next present type starts in row 5.
                n = n + 1
            ElseIf n = 5 Then
                ' Row 5 can first become visible in this block. That needs the bath, bidet, shower
                ' and sink all placed before the washbasin.
                Btn5Moins.Visible = True
                Btn5Plus.Visible = True
                Lbl5.Visible = True
                lblnb5.Visible = True
                Cb5App.Visible = True
                Nud5.Visible = True

                ' The washbasin's name in row 5 comes from Cb5App's list, item 4.
                Cb5App.Text = Cb5App.Items.Item(4).ToString
                Nud5.Value = General.Exutoires(i)._lavabo_nb

                ' With the first five types all present, n leaves this block at 6.
                n = n + 1

            End If

        End If
        ' The washing machine is sixth and uses item 5, reaching row 6 at most. There is no Else
        ' because five earlier types leave at least three of the eight rows free.
        If General.Exutoires(i)._Lave_Linge_nb > 0.1 Then
            ' Row 1 here means none of the five earlier types was present.
            If n = 1 Then
                Cb1App.Text = Cb1App.Items.Item(5).ToString
                Nud1.Value = General.Exutoires(i)._Lave_Linge_nb
                n = n + 1
            ElseIf n = 2 Then
                ' Row 2 is used when exactly one of the five earlier types was placed.
                Btn2Moins.Visible = True
                Btn2Plus.Visible = True
                Lbl2.Visible = True
                lblnb2.Visible = True
                Cb2App.Visible = True
                Nud2.Visible = True

                Cb2App.Text = Cb2App.Items.Item(5).ToString
                Nud2.Value = General.Exutoires(i)._Lave_Linge_nb

                n = n + 1
            ElseIf n = 3 Then
                Btn3Moins.Visible = True
                Btn3Plus.Visible = True
                lbl3.Visible = True
                lblnb3.Visible = True
                Cb3App.Visible = True
                Nud3.Visible = True

                Cb3App.Text = Cb3App.Items.Item(5).ToString
                Nud3.Value = General.Exutoires(i)._Lave_Linge_nb

                ' The washing machine in row 3 leaves n at 4, whatever the two earlier types were.
                n = n + 1

            ElseIf n = 4 Then
                Btn4Moins.Visible = True
                Btn4Plus.Visible = True
                Lbl4.Visible = True
                lblnb4.Visible = True
                Cb4App.Visible = True
                Nud4.Visible = True

                Cb4App.Text = Cb4App.Items.Item(5).ToString
                Nud4.Value = General.Exutoires(i)._Lave_Linge_nb

                ' A washing machine in row 4 means three of the five earlier types were present.
                n = n + 1
            ElseIf n = 5 Then
                Btn5Moins.Visible = True
                Btn5Plus.Visible = True
                Lbl5.Visible = True
                lblnb5.Visible = True
                Cb5App.Visible = True
                Nud5.Visible = True

                Cb5App.Text = Cb5App.Items.Item(5).ToString
                Nud5.Value = General.Exutoires(i)._Lave_Linge_nb

                n = n + 1
            ElseIf n = 6 Then
                ' Row 6 can first become visible here, only when the five types checked before it
                ' were all present.
                Btn6Moins.Visible = True
                Btn6Plus.Visible = True
                Lbl6.Visible = True
                lblnb6.Visible = True
                Cb6App.Visible = True
                Nud6.Visible = True

                ' The name for row 6 comes from Cb6App's list, item 5.
                Cb6App.Text = Cb6App.Items.Item(5).ToString
                Nud6.Value = General.Exutoires(i)._Lave_Linge_nb

                ' With the first six types all present, n leaves at 7 and the hand basin can still
                ' reach row 7.
                n = n + 1

            End If

        End If
        ' The hand basin is seventh and uses item 6. Its branches reach row 7, so even with all
        ' six earlier types present it still fits and needs no Else.
        If General.Exutoires(i)._lavemain_nb > 0.1 Then
            ' Row 1 here means none of the six earlier types had a count above 0.1.
            If n = 1 Then
                Cb1App.Text = Cb1App.Items.Item(6).ToString
                Nud1.Value = General.Exutoires(i)._lavemain_nb
                n = n + 1
            ElseIf n = 2 Then
                Btn2Moins.Visible = True
                Btn2Plus.Visible = True
                Lbl2.Visible = True
                lblnb2.Visible = True
                Cb2App.Visible = True
                Nud2.Visible = True

                Cb2App.Text = Cb2App.Items.Item(6).ToString
                Nud2.Value = General.Exutoires(i)._lavemain_nb

                n = n + 1
            ElseIf n = 3 Then
                Btn3Moins.Visible = True
                Btn3Plus.Visible = True
                lbl3.Visible = True
                lblnb3.Visible = True
                Cb3App.Visible = True
                Nud3.Visible = True

                ' The hand basin in row 3 follows two placed types, whichever two of the six they
                ' were.
                Cb3App.Text = Cb3App.Items.Item(6).ToString
                Nud3.Value = General.Exutoires(i)._lavemain_nb

                n = n + 1

            ElseIf n = 4 Then
                Btn4Moins.Visible = True
                Btn4Plus.Visible = True
                Lbl4.Visible = True
                lblnb4.Visible = True
                Cb4App.Visible = True
                Nud4.Visible = True

                Cb4App.Text = Cb4App.Items.Item(6).ToString
                Nud4.Value = General.Exutoires(i)._lavemain_nb

                n = n + 1

            ElseIf n = 5 Then
                Btn5Moins.Visible = True
                Btn5Plus.Visible = True
                Lbl5.Visible = True
                lblnb5.Visible = True
                Cb5App.Visible = True
                Nud5.Visible = True

                Cb5App.Text = Cb5App.Items.Item(6).ToString
                Nud5.Value = General.Exutoires(i)._lavemain_nb

                ' A hand basin in row 5 means four of the six earlier types were placed, and n
                ' becomes 6.
                n = n + 1

            ElseIf n = 6 Then
                Btn6Moins.Visible = True
                Btn6Plus.Visible = True
                Lbl6.Visible = True
                lblnb6.Visible = True
                Cb6App.Visible = True
                Nud6.Visible = True

                Cb6App.Text = Cb6App.Items.Item(6).ToString
                Nud6.Value = General.Exutoires(i)._lavemain_nb

                n = n + 1

            ElseIf n = 7 Then
                ' Row 7 can first become visible here, only when the six earlier types were all
                ' placed.
                Btn7Moins.Visible = True
                Btn7Plus.Visible = True
                Lbl7.Visible = True
                lblnb7.Visible = True
                Cb7App.Visible = True
                Nud7.Visible = True

                ' Cb7App supplies item 6 for the hand basin's name.
                Cb7App.Text = Cb7App.Items.Item(6).ToString
                Nud7.Value = General.Exutoires(i)._lavemain_nb

                ' With the first seven types all present, n leaves at 8, so only row 8 is left for
                ' every later type.
                n = n + 1

            End If

        End If
        ' This is the eighth type checked, so n is at most 8 here and this block has no overflow
        ' branch. From _WC_Reservoir_nb on, all eight rows may already be taken, so those blocks
        ' end with the message branch.
        If General.Exutoires(i)._Lave_vaisselle_nb > 0.1 Then
            ' With none of the seven earlier types present, the dishwasher, which uses item 7,
            ' still starts in row 1.
            If n = 1 Then
                ' Row 1's name is set from Cb1App's list, item 7.
                Cb1App.Text = Cb1App.Items.Item(7).ToString
                Nud1.Value = General.Exutoires(i)._Lave_vaisselle_nb
                n = n + 1
            ElseIf n = 2 Then
                Btn2Moins.Visible = True
                Btn2Plus.Visible = True
                Lbl2.Visible = True
                lblnb2.Visible = True
                Cb2App.Visible = True
                Nud2.Visible = True

                Cb2App.Text = Cb2App.Items.Item(7).ToString
                Nud2.Value = General.Exutoires(i)._Lave_vaisselle_nb

                ' The dishwasher in row 2 leaves n at 3, so one earlier type was present.
                n = n + 1
            ElseIf n = 3 Then
                Btn3Moins.Visible = True
                Btn3Plus.Visible = True
                lbl3.Visible = True
                lblnb3.Visible = True
                Cb3App.Visible = True
                Nud3.Visible = True

                Cb3App.Text = Cb3App.Items.Item(7).ToString
                Nud3.Value = General.Exutoires(i)._Lave_vaisselle_nb

                n = n + 1

            ElseIf n = 4 Then
                Btn4Moins.Visible = True
                Btn4Plus.Visible = True
                Lbl4.Visible = True
                lblnb4.Visible = True
                Cb4App.Visible = True
                Nud4.Visible = True

                Cb4App.Text = Cb4App.Items.Item(7).ToString
                Nud4.Value = General.Exutoires(i)._Lave_vaisselle_nb

                n = n + 1

            ElseIf n = 5 Then
                Btn5Moins.Visible = True
                Btn5Plus.Visible = True
                Lbl5.Visible = True
                lblnb5.Visible = True
                Cb5App.Visible = True
                Nud5.Visible = True

                Cb5App.Text = Cb5App.Items.Item(7).ToString
                Nud5.Value = General.Exutoires(i)._Lave_vaisselle_nb

                n = n + 1

            ElseIf n = 6 Then
                Btn6Moins.Visible = True
                Btn6Plus.Visible = True
                Lbl6.Visible = True
                lblnb6.Visible = True
                Cb6App.Visible = True
                Nud6.Visible = True

                Cb6App.Text = Cb6App.Items.Item(7).ToString
                Nud6.Value = General.Exutoires(i)._Lave_vaisselle_nb

                n = n + 1

            ElseIf n = 7 Then
                ' Row 7 holds the dishwasher when exactly six of the seven earlier types were
                ' placed.
                Btn7Moins.Visible = True
                Btn7Plus.Visible = True
                Lbl7.Visible = True
                lblnb7.Visible = True
                Cb7App.Visible = True
                Nud7.Visible = True

                ' Cb7App supplies item 7 for the dishwasher's name.
                Cb7App.Text = Cb7App.Items.Item(7).ToString
                Nud7.Value = General.Exutoires(i)._Lave_vaisselle_nb

                ' After row 7 is filled, n is 8 and only row 8 is left for later types.
                n = n + 1

            ElseIf n = 8 Then

                ' Row 8 is the last row, so only its minus button is made visible and no plus
                ' button is shown.
                Btn8Moins.Visible = True
                Lbl8.Visible = True
                lblnb8.Visible = True
                Cb8App.Visible = True
                Nud8.Visible = True

                ' Reaching row 8 means all seven earlier types were placed, and the dishwasher
                ' takes the last free row.
                Cb8App.Text = Cb8App.Items.Item(7).ToString
                Nud8.Value = General.Exutoires(i)._Lave_vaisselle_nb

                ' From this point n is 9, so every later present type is sent to its message
                ' branch.
                n = n + 1

            End If

        End If
        ' First block where n can reach 9. That happens only when all eight types checked above
        ' were present.
        If General.Exutoires(i)._WC_Reservoir_nb > 0.1 Then
            ' The tank WC is ninth and uses item 8. Its block is the first to have a branch for
            ' each row and also the message branch.
            If n = 1 Then
                Cb1App.Text = Cb1App.Items.Item(8).ToString
                Nud1.Value = General.Exutoires(i)._WC_Reservoir_nb
                n = n + 1
            ElseIf n = 2 Then
                ' Example: with only a bath and a tank WC, the bath fills row 1 and n becomes 2,
                ' so the WC lands here in row 2.
                Btn2Moins.Visible = True
                Btn2Plus.Visible = True
                Lbl2.Visible = True
                lblnb2.Visible = True
                Cb2App.Visible = True
                Nud2.Visible = True

                Cb2App.Text = Cb2App.Items.Item(8).ToString
                Nud2.Value = General.Exutoires(i)._WC_Reservoir_nb

                n = n + 1
            ElseIf n = 3 Then
                Btn3Moins.Visible = True
                Btn3Plus.Visible = True
                lbl3.Visible = True
                lblnb3.Visible = True
                Cb3App.Visible = True
                Nud3.Visible = True

                ' Row 3 names the WC with item 8 from Cb3App's list.
                Cb3App.Text = Cb3App.Items.Item(8).ToString
                Nud3.Value = General.Exutoires(i)._WC_Reservoir_nb

                n = n + 1

            ElseIf n = 4 Then
                Btn4Moins.Visible = True
                Btn4Plus.Visible = True
                Lbl4.Visible = True
                lblnb4.Visible = True
                Cb4App.Visible = True
                Nud4.Visible = True

                Cb4App.Text = Cb4App.Items.Item(8).ToString
                Nud4.Value = General.Exutoires(i)._WC_Reservoir_nb

                n = n + 1

            ElseIf n = 5 Then
                Btn5Moins.Visible = True
                Btn5Plus.Visible = True
                Lbl5.Visible = True
                lblnb5.Visible = True
                Cb5App.Visible = True
                Nud5.Visible = True

                Cb5App.Text = Cb5App.Items.Item(8).ToString
                Nud5.Value = General.Exutoires(i)._WC_Reservoir_nb

                n = n + 1

            ElseIf n = 6 Then
                Btn6Moins.Visible = True
                Btn6Plus.Visible = True
                Lbl6.Visible = True
                lblnb6.Visible = True
                Cb6App.Visible = True
                Nud6.Visible = True

                Cb6App.Text = Cb6App.Items.Item(8).ToString
                Nud6.Value = General.Exutoires(i)._WC_Reservoir_nb

                n = n + 1

            ElseIf n = 7 Then
                Btn7Moins.Visible = True
                Btn7Plus.Visible = True
                Lbl7.Visible = True
                lblnb7.Visible = True
                Cb7App.Visible = True
                Nud7.Visible = True

                Cb7App.Text = Cb7App.Items.Item(8).ToString
                Nud7.Value = General.Exutoires(i)._WC_Reservoir_nb

                ' The WC in row 7 leaves n at 8, so only one row remains for the types after it.
                n = n + 1

            ElseIf n = 8 Then
                ' Row 8 here means exactly seven of the eight earlier types were present, and the
                ' WC takes the last row.
                Btn8Moins.Visible = True
                Lbl8.Visible = True
                lblnb8.Visible = True
                Cb8App.Visible = True
                Nud8.Visible = True

                ' Cb8App supplies item 8 for the WC's name in the last row.
                Cb8App.Text = Cb8App.Items.Item(8).ToString
                Nud8.Value = General.Exutoires(i)._WC_Reservoir_nb

                ' n becomes 9, so no branch below can fill a row again.
                n = n + 1

            Else
                ' A ninth fixture type has no row left, so it is reported and skipped. n is not
                ' increased, and its count is not shown anywhere on the tab. MessageBox.Show
                ' blocks until the user closes it, so the remaining fixture types are loaded only
                ' after each message is dismissed. Each later fixture type that is present lands
                ' in this same branch again and shows its own message. General.Exutoires is only
                ' read in this method, so a skipped count stays in the stored outlet even though
                ' it is not displayed.
                MessageBox.Show("8 appareils ont déjà été renseignés. Créez un exutoire supplémentaire afin d'intégrer cet appareil.", "Onglet Exutoire", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            End If

        End If
        ' The collective tank WC is tenth and uses item 9. It is skipped only when at least eight
        ' of the nine types before it were present. An earlier skipped type uses no row, so it
        ' does not move n.
        If General.Exutoires(i)._WC_Reservoir_coll_nb > 0.1 Then
            ' Row 1 here means none of the nine earlier types had a count above 0.1.
            If n = 1 Then
                Cb1App.Text = Cb1App.Items.Item(9).ToString
                Nud1.Value = General.Exutoires(i)._WC_Reservoir_coll_nb
                n = n + 1
            ElseIf n = 2 Then
                Btn2Moins.Visible = True
                Btn2Plus.Visible = True
                Lbl2.Visible = True
                lblnb2.Visible = True
                Cb2App.Visible = True
                Nud2.Visible = True

                Cb2App.Text = Cb2App.Items.Item(9).ToString
                Nud2.Value = General.Exutoires(i)._WC_Reservoir_coll_nb

                n = n + 1
            ElseIf n = 3 Then
                Btn3Moins.Visible = True
                Btn3Plus.Visible = True
                lbl3.Visible = True
                lblnb3.Visible = True
                Cb3App.Visible = True
                Nud3.Visible = True

                Cb3App.Text = Cb3App.Items.Item(9).ToString
                Nud3.Value = General.Exutoires(i)._WC_Reservoir_coll_nb

                n = n + 1

            ElseIf n = 4 Then
                Btn4Moins.Visible = True
                Btn4Plus.Visible = True
                Lbl4.Visible = True
                lblnb4.Visible = True
                Cb4App.Visible = True
                Nud4.Visible = True

                ' Example: with a bath, a shower and a washbasin as the only earlier types, n is 4
                ' here and this type fills row 4.
                Cb4App.Text = Cb4App.Items.Item(9).ToString
                Nud4.Value = General.Exutoires(i)._WC_Reservoir_coll_nb

                n = n + 1
            ElseIf n = 5 Then
                Btn5Moins.Visible = True
                Btn5Plus.Visible = True
                Lbl5.Visible = True
                lblnb5.Visible = True
                Cb5App.Visible = True
                Nud5.Visible = True

                Cb5App.Text = Cb5App.Items.Item(9).ToString
                Nud5.Value = General.Exutoires(i)._WC_Reservoir_coll_nb

                n = n + 1
            ElseIf n = 6 Then
                Btn6Moins.Visible = True
                Btn6Plus.Visible = True
                Lbl6.Visible = True
                lblnb6.Visible = True
                Cb6App.Visible = True
                Nud6.Visible = True

                Cb6App.Text = Cb6App.Items.Item(9).ToString
                Nud6.Value = General.Exutoires(i)._WC_Reservoir_coll_nb

                n = n + 1
            ElseIf n = 7 Then
                Btn7Moins.Visible = True
                Btn7Plus.Visible = True
                Lbl7.Visible = True
                lblnb7.Visible = True
                Cb7App.Visible = True
                Nud7.Visible = True

                Cb7App.Text = Cb7App.Items.Item(9).ToString
                Nud7.Value = General.Exutoires(i)._WC_Reservoir_coll_nb

                n = n + 1
            ElseIf n = 8 Then

                ' Row 8 is reached here when exactly seven of the nine earlier types were placed.
                Btn8Moins.Visible = True
                Lbl8.Visible = True
                lblnb8.Visible = True
                Cb8App.Visible = True
                Nud8.Visible = True

                ' Cb8App supplies item 9 for the name in the last row.
                Cb8App.Text = Cb8App.Items.Item(9).ToString
                Nud8.Value = General.Exutoires(i)._WC_Reservoir_coll_nb
                ' n becomes 9 after the last row is filled. The Else branches below do not change
                ' it, so it stays 9.
                n = n + 1

            Else
                ' Same overflow handling as the _WC_Reservoir_nb block. This type is skipped with
                ' a message only when eight types above it were already placed.
                MessageBox.Show("8 appareils ont déjà été renseignés. Créez un exutoire supplémentaire afin d'intégrer cet appareil.", "Onglet Exutoire", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            End If

        End If
        ' _Timbre_Office_nb is eleventh and uses item 10. Its row follows from how many of the ten
        ' earlier types were present.
        If General.Exutoires(i)._Timbre_Office_nb > 0.1 Then
            ' Row 1 here means none of the ten earlier types was present.
            If n = 1 Then
                Cb1App.Text = Cb1App.Items.Item(10).ToString
                Nud1.Value = General.Exutoires(i)._Timbre_Office_nb
                n = n + 1
            ElseIf n = 2 Then
                Btn2Moins.Visible = True
                Btn2Plus.Visible = True
                Lbl2.Visible = True
                lblnb2.Visible = True
                Cb2App.Visible = True
                Nud2.Visible = True

                Cb2App.Text = Cb2App.Items.Item(10).ToString
                Nud2.Value = General.Exutoires(i)._Timbre_Office_nb

                n = n + 1
            ElseIf n = 3 Then
                Btn3Moins.Visible = True
                Btn3Plus.Visible = True
                lbl3.Visible = True
                lblnb3.Visible = True
                Cb3App.Visible = True
                Nud3.Visible = True

                Cb3App.Text = Cb3App.Items.Item(10).ToString
                Nud3.Value = General.Exutoires(i)._Timbre_Office_nb

                n = n + 1

            ElseIf n = 4 Then
                Btn4Moins.Visible = True
                Btn4Plus.Visible = True
                Lbl4.Visible = True
                lblnb4.Visible = True
                Cb4App.Visible = True
                Nud4.Visible = True

                Cb4App.Text = Cb4App.Items.Item(10).ToString
                Nud4.Value = General.Exutoires(i)._Timbre_Office_nb

                n = n + 1
            ElseIf n = 5 Then
                Btn5Moins.Visible = True
                Btn5Plus.Visible = True
                Lbl5.Visible = True
                lblnb5.Visible = True
                Cb5App.Visible = True
                Nud5.Visible = True

                Cb5App.Text = Cb5App.Items.Item(10).ToString
                Nud5.Value = General.Exutoires(i)._Timbre_Office_nb

                n = n + 1
            ElseIf n = 6 Then
                Btn6Moins.Visible = True
                Btn6Plus.Visible = True
                Lbl6.Visible = True
                lblnb6.Visible = True
                Cb6App.Visible = True
                Nud6.Visible = True

                Cb6App.Text = Cb6App.Items.Item(10).ToString
                Nud6.Value = General.Exutoires(i)._Timbre_Office_nb

                ' Row 6 holds this type when five of the ten earlier types were placed, and n
                ' becomes 7.
                n = n + 1
            ElseIf n = 7 Then
                Btn7Moins.Visible = True
                Btn7Plus.Visible = True
                Lbl7.Visible = True
                lblnb7.Visible = True
                Cb7App.Visible = True
                Nud7.Visible = True

                Cb7App.Text = Cb7App.Items.Item(10).ToString
                Nud7.Value = General.Exutoires(i)._Timbre_Office_nb

                n = n + 1
            ElseIf n = 8 Then
                ' Row 8 here means seven of the ten earlier types were placed.
                Btn8Moins.Visible = True
                Lbl8.Visible = True
                lblnb8.Visible = True
                Cb8App.Visible = True
                Nud8.Visible = True

                Cb8App.Text = Cb8App.Items.Item(10).ToString
                Nud8.Value = General.Exutoires(i)._Timbre_Office_nb

                n = n + 1
            Else
                ' This branch runs when at least eight of the ten types above were present. The
                ' text is the same in every overflow branch and names no fixture type, so which
                ' types were dropped follows only from the fixed checking order.
                MessageBox.Show("8 appareils ont déjà été renseignés. Créez un exutoire supplémentaire afin d'intégrer cet appareil.", "Onglet Exutoire", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            End If

        End If
        ' _Bac_a_Laver_nb is twelfth and uses item 11. It is skipped when at least eight of the
        ' eleven earlier types were present.
        If General.Exutoires(i)._Bac_a_Laver_nb > 0.1 Then
            ' Row 1 here means none of the eleven earlier types had a count above 0.1.
            If n = 1 Then
                Cb1App.Text = Cb1App.Items.Item(11).ToString
                Nud1.Value = General.Exutoires(i)._Bac_a_Laver_nb
                n = n + 1
            ElseIf n = 2 Then
                Btn2Moins.Visible = True
                Btn2Plus.Visible = True
                Lbl2.Visible = True
                lblnb2.Visible = True
                Cb2App.Visible = True
                Nud2.Visible = True

                Cb2App.Text = Cb2App.Items.Item(11).ToString
                Nud2.Value = General.Exutoires(i)._Bac_a_Laver_nb

                n = n + 1
            ElseIf n = 3 Then
                Btn3Moins.Visible = True
                Btn3Plus.Visible = True
                lbl3.Visible = True
                lblnb3.Visible = True
                Cb3App.Visible = True
                Nud3.Visible = True

                Cb3App.Text = Cb3App.Items.Item(11).ToString
                Nud3.Value = General.Exutoires(i)._Bac_a_Laver_nb

                ' This type in row 3 leaves n at 4.
                n = n + 1

            ElseIf n = 4 Then
                Btn4Moins.Visible = True
                Btn4Plus.Visible = True
                Lbl4.Visible = True
                lblnb4.Visible = True
                Cb4App.Visible = True
                Nud4.Visible = True

                Cb4App.Text = Cb4App.Items.Item(11).ToString
                Nud4.Value = General.Exutoires(i)._Bac_a_Laver_nb

                n = n + 1
            ElseIf n = 5 Then
                Btn5Moins.Visible = True
                Btn5Plus.Visible = True
                Lbl5.Visible = True
                lblnb5.Visible = True
                Cb5App.Visible = True
                Nud5.Visible = True

                Cb5App.Text = Cb5App.Items.Item(11).ToString
                Nud5.Value = General.Exutoires(i)._Bac_a_Laver_nb

                n = n + 1
            ElseIf n = 6 Then
                Btn6Moins.Visible = True
                Btn6Plus.Visible = True
                Lbl6.Visible = True
                lblnb6.Visible = True
                Cb6App.Visible = True
                Nud6.Visible = True

                Cb6App.Text = Cb6App.Items.Item(11).ToString
                Nud6.Value = General.Exutoires(i)._Bac_a_Laver_nb

                n = n + 1
            ElseIf n = 7 Then
                Btn7Moins.Visible = True
                Btn7Plus.Visible = True
                Lbl7.Visible = True
                lblnb7.Visible = True
                Cb7App.Visible = True
                Nud7.Visible = True

                Cb7App.Text = Cb7App.Items.Item(11).ToString
                Nud7.Value = General.Exutoires(i)._Bac_a_Laver_nb

                n = n + 1
            ElseIf n = 8 Then
                ' Row 8 here means exactly seven of the eleven earlier types were placed.
                Btn8Moins.Visible = True
                Lbl8.Visible = True
                lblnb8.Visible = True
                Cb8App.Visible = True
                Nud8.Visible = True

                Cb8App.Text = Cb8App.Items.Item(11).ToString
                Nud8.Value = General.Exutoires(i)._Bac_a_Laver_nb

                n = n + 1
            Else
                ' Example: with the first eight types and _WC_Reservoir_nb all present, the WC has
                ' already raised one message, and this type raises a second one.
                MessageBox.Show("8 appareils ont déjà été renseignés. Créez un exutoire supplémentaire afin d'intégrer cet appareil.", "Onglet Exutoire", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            End If

        End If
        ' _Urinoir_nb is thirteenth and uses item 12. Its row or its message depends only on how
        ' many of the twelve earlier types were present.
        If General.Exutoires(i)._Urinoir_nb > 0.1 Then
            ' Row 1 here means none of the twelve earlier types was present.
            If n = 1 Then
                Cb1App.Text = Cb1App.Items.Item(12).ToString
                Nud1.Value = General.Exutoires(i)._Urinoir_nb
                n = n + 1
            ElseIf n = 2 Then
                Btn2Moins.Visible = True
                Btn2Plus.Visible = True
                Lbl2.Visible = True
                lblnb2.Visible = True
                Cb2App.Visible = True
                Nud2.Visible = True

                Cb2App.Text = Cb2App.Items.Item(12).ToString
                Nud2.Value = General.Exutoires(i)._Urinoir_nb

                n = n + 1
            ElseIf n = 3 Then
                Btn3Moins.Visible = True
                Btn3Plus.Visible = True
                lbl3.Visible = True
                lblnb3.Visible = True
                Cb3App.Visible = True
                Nud3.Visible = True

                Cb3App.Text = Cb3App.Items.Item(12).ToString
                Nud3.Value = General.Exutoires(i)._Urinoir_nb

                n = n + 1

            ElseIf n = 4 Then
                Btn4Moins.Visible = True
                Btn4Plus.Visible = True
                Lbl4.Visible = True
                lblnb4.Visible = True
                Cb4App.Visible = True
                Nud4.Visible = True

                Cb4App.Text = Cb4App.Items.Item(12).ToString
                Nud4.Value = General.Exutoires(i)._Urinoir_nb

                n = n + 1
            ElseIf n = 5 Then
                Btn5Moins.Visible = True
                Btn5Plus.Visible = True
                Lbl5.Visible = True
                lblnb5.Visible = True
                Cb5App.Visible = True
                Nud5.Visible = True

                Cb5App.Text = Cb5App.Items.Item(12).ToString
                Nud5.Value = General.Exutoires(i)._Urinoir_nb

                n = n + 1
            ElseIf n = 6 Then
                Btn6Moins.Visible = True
                Btn6Plus.Visible = True
                Lbl6.Visible = True
                lblnb6.Visible = True
                Cb6App.Visible = True
                Nud6.Visible = True

                Cb6App.Text = Cb6App.Items.Item(12).ToString
                Nud6.Value = General.Exutoires(i)._Urinoir_nb

                n = n + 1
            ElseIf n = 7 Then
                Btn7Moins.Visible = True
                Btn7Plus.Visible = True
                Lbl7.Visible = True
                lblnb7.Visible = True
                Cb7App.Visible = True
                Nud7.Visible = True

                Cb7App.Text = Cb7App.Items.Item(12).ToString
                Nud7.Value = General.Exutoires(i)._Urinoir_nb

                n = n + 1
            ElseIf n = 8 Then
                ' Row 8 here means exactly seven of the twelve earlier types were placed.
                Btn8Moins.Visible = True
                Lbl8.Visible = True
                lblnb8.Visible = True
                Cb8App.Visible = True
                Nud8.Visible = True

                Cb8App.Text = Cb8App.Items.Item(12).ToString
                Nud8.Value = General.Exutoires(i)._Urinoir_nb

                n = n + 1
            Else
                ' This branch runs when eight or more of the twelve types above were present.
                MessageBox.Show("8 appareils ont déjà été renseignés. Créez un exutoire supplémentaire afin d'intégrer cet appareil.", "Onglet Exutoire", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            End If
        End If
        ' _Poste_eau_nb is fourteenth and uses item 13.
        If General.Exutoires(i)._Poste_eau_nb > 0.1 Then
            ' Row 1 here means none of the thirteen earlier types was present.
            If n = 1 Then
                Cb1App.Text = Cb1App.Items.Item(13).ToString
                Nud1.Value = General.Exutoires(i)._Poste_eau_nb
                n = n + 1
            ElseIf n = 2 Then
                Btn2Moins.Visible = True
                Btn2Plus.Visible = True
                Lbl2.Visible = True
                lblnb2.Visible = True
                Cb2App.Visible = True
                Nud2.Visible = True

                Cb2App.Text = Cb2App.Items.Item(13).ToString
                Nud2.Value = General.Exutoires(i)._Poste_eau_nb

                n = n + 1
            ElseIf n = 3 Then
                Btn3Moins.Visible = True
                Btn3Plus.Visible = True
                lbl3.Visible = True
                lblnb3.Visible = True
                Cb3App.Visible = True
                Nud3.Visible = True

                Cb3App.Text = Cb3App.Items.Item(13).ToString
                Nud3.Value = General.Exutoires(i)._Poste_eau_nb

                n = n + 1

            ElseIf n = 4 Then
                Btn4Moins.Visible = True
                Btn4Plus.Visible = True
                Lbl4.Visible = True
                lblnb4.Visible = True
                Cb4App.Visible = True
                Nud4.Visible = True

                Cb4App.Text = Cb4App.Items.Item(13).ToString
                Nud4.Value = General.Exutoires(i)._Poste_eau_nb

                n = n + 1
            ElseIf n = 5 Then
                Btn5Moins.Visible = True
                Btn5Plus.Visible = True
                Lbl5.Visible = True
                lblnb5.Visible = True
                Cb5App.Visible = True
                Nud5.Visible = True

                Cb5App.Text = Cb5App.Items.Item(13).ToString
                Nud5.Value = General.Exutoires(i)._Poste_eau_nb

                n = n + 1
            ElseIf n = 6 Then
                Btn6Moins.Visible = True
                Btn6Plus.Visible = True
                Lbl6.Visible = True
                lblnb6.Visible = True
                Cb6App.Visible = True
                Nud6.Visible = True

                Cb6App.Text = Cb6App.Items.Item(13).ToString
                Nud6.Value = General.Exutoires(i)._Poste_eau_nb

                n = n + 1
            ElseIf n = 7 Then
                Btn7Moins.Visible = True
                Btn7Plus.Visible = True
                Lbl7.Visible = True
                lblnb7.Visible = True
                Cb7App.Visible = True
                Nud7.Visible = True

                Cb7App.Text = Cb7App.Items.Item(13).ToString
                Nud7.Value = General.Exutoires(i)._Poste_eau_nb

                n = n + 1
            ElseIf n = 8 Then
                ' Row 8 here means exactly seven of the thirteen earlier types were placed.
                Btn8Moins.Visible = True
                Lbl8.Visible = True
                lblnb8.Visible = True
                Cb8App.Visible = True
                Nud8.Visible = True

                Cb8App.Text = Cb8App.Items.Item(13).ToString
                Nud8.Value = General.Exutoires(i)._Poste_eau_nb

                n = n + 1
            Else
                ' Example: when the eight types from _Bidet_nb through _WC_Reservoir_nb are
                ' present, they fill all eight rows, and this type reaches this branch whenever it
                ' is present.
                MessageBox.Show("8 appareils ont déjà été renseignés. Créez un exutoire supplémentaire afin d'intégrer cet appareil.", "Onglet Exutoire", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            End If

        End If
        ' _lavabo_Coll_nb is the fifteenth and last type checked. Fifteen types and eight rows
        ' means at most seven types can be left out. With every type present, the first eight fill
        ' the rows, and the last seven each show one message and are skipped.
        If General.Exutoires(i)._lavabo_Coll_nb > 0.1 Then
            ' Example: an outlet holding only _lavabo_Coll_nb still gets row 1, because every
            ' block above was skipped and n is still 1.
            If n = 1 Then
                ' Cb1App supplies item 14, so every row's list needs at least fifteen entries for
                ' this line to succeed.
                Cb1App.Text = Cb1App.Items.Item(14).ToString
                Nud1.Value = General.Exutoires(i)._lavabo_Coll_nb
                n = n + 1
            ElseIf n = 2 Then
                Btn2Moins.Visible = True
                Btn2Plus.Visible = True
                Lbl2.Visible = True
                lblnb2.Visible = True
                Cb2App.Visible = True
                Nud2.Visible = True

                Cb2App.Text = Cb2App.Items.Item(14).ToString
                Nud2.Value = General.Exutoires(i)._lavabo_Coll_nb

                n = n + 1
            ElseIf n = 3 Then
                Btn3Moins.Visible = True
                Btn3Plus.Visible = True
                lbl3.Visible = True
                lblnb3.Visible = True
                Cb3App.Visible = True
                Nud3.Visible = True

                Cb3App.Text = Cb3App.Items.Item(14).ToString
                Nud3.Value = General.Exutoires(i)._lavabo_Coll_nb

                n = n + 1

            ElseIf n = 4 Then
                Btn4Moins.Visible = True
                Btn4Plus.Visible = True
                Lbl4.Visible = True
                lblnb4.Visible = True
                Cb4App.Visible = True
                Nud4.Visible = True

                Cb4App.Text = Cb4App.Items.Item(14).ToString
                Nud4.Value = General.Exutoires(i)._lavabo_Coll_nb

                n = n + 1
            ElseIf n = 5 Then
                Btn5Moins.Visible = True
                Btn5Plus.Visible = True
                Lbl5.Visible = True
                lblnb5.Visible = True
                Cb5App.Visible = True
                Nud5.Visible = True

                Cb5App.Text = Cb5App.Items.Item(14).ToString
                Nud5.Value = General.Exutoires(i)._lavabo_Coll_nb

                n = n + 1
            ElseIf n = 6 Then
                Btn6Moins.Visible = True
                Btn6Plus.Visible = True
                Lbl6.Visible = True
                lblnb6.Visible = True
                Cb6App.Visible = True
                Nud6.Visible = True

                Cb6App.Text = Cb6App.Items.Item(14).ToString
                Nud6.Value = General.Exutoires(i)._lavabo_Coll_nb

                ' This type in row 6 follows five placed types, and n becomes 7.
                n = n + 1
            ElseIf n = 7 Then
                Btn7Moins.Visible = True
                Btn7Plus.Visible = True
                Lbl7.Visible = True
                lblnb7.Visible = True
                Cb7App.Visible = True
                Nud7.Visible = True

                Cb7App.Text = Cb7App.Items.Item(14).ToString
                Nud7.Value = General.Exutoires(i)._lavabo_Coll_nb

                n = n + 1
            ElseIf n = 8 Then
                ' Row 8 is reached by this last type when exactly seven of the fourteen earlier
                ' types were placed.
                Btn8Moins.Visible = True
                Lbl8.Visible = True
                lblnb8.Visible = True
                Cb8App.Visible = True
                Nud8.Visible = True

                Cb8App.Text = Cb8App.Items.Item(14).ToString
                Nud8.Value = General.Exutoires(i)._lavabo_Coll_nb

                ' This is the last change to n in the method. Its final value is one above the
                ' number of filled rows, or 9 when every row is filled.
                n = n + 1
            Else
                ' With all fifteen types present, this is the seventh message of one reload. Each
                ' message must be closed before the outlet count below is written.
                MessageBox.Show("8 appareils ont déjà été renseignés. Créez un exutoire supplémentaire afin d'intégrer cet appareil.", "Onglet Exutoire", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            End If

        End If

        ' This counts the outlets held in General.Exutoires, not the fixtures loaded into the
        ' rows. It is the same whichever outlet i points to.
        lblNbExut.Text = "Nombre total d'exutoire(s) renseigné(s): " & General.Exutoires.Count

    End Sub


#End Region


End Class
