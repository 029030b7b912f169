Module General
    Public FichierAide As Integer = 0                               ' identifiant du fichier d'aide à ouvrir (non utilisé)
    ''' <summary>
    ''' Each Nom_ list is indexed in step with the Di_ array of the same material (Nom_Cu with
    ''' Di_Cu, and so on). Both must keep the same length and order.
    ''' </summary>
    Public Nom_Cu() As String = {"12x1", "14x1", "15x1", "16x1", "18x1", "20x1", "22x1", "25x1", "28x1", "32x1", "36x1", "42x1", "52x1", "54x1,5", "64x2", "76,1x2", "88,9x2", "108x2,5"}   'liste des DN EF Cuivre
    Public Nom_Ag() As String = {"12/17", "15/21", "20/27", "26/34", "33/42", "40/49", "50/60", "70/76", "80/90", "100/115"}    'liste des DN ECS Acier Galvanisé
    Public Nom_PER() As String = {"12x1,1", "16x1,5", "20x1,9", "25x2,3", "32x2,9", "40x3,7", "50x4,6", "63x5,8", "75x6,8", "90x8,2"}   'liste des DN EF/ECS PER
    Public Nom_MultiC() As String = {"14x2", "16x2", "20x2", "26x3", "32x3"}    'liste des DN EF/ECS Multicouche
    Public Nom_PVC_C() As String = {"12,4/16 DN16", "15,4/20  DN20", "19,4/25  DN25", "24,8/32  DN32", "31,0/40  DN40", "38,8/50  DN50"}  'liste des DN EF/ECS PVC_C
    ''' <summary>
    ''' Inner diameters in metres. "12x1" is 12 mm outside minus twice the 1 mm wall, giving 10 mm =
    ''' 0.01. "54x1,5" gives 51 mm = 0.051.
    ''' </summary>
    Public Di_Cu() As Double = {0.01, 0.012, 0.013, 0.014, 0.016, 0.018, 0.02, 0.023, 0.026, 0.03, 0.034, 0.04, 0.05, 0.051, 0.06, 0.0721, 0.0849, 0.103}
    Public Di_Ag() As Double = {0.0132, 0.0167, 0.0223, 0.0279, 0.0366, 0.0425, 0.0539, 0.07, 0.08, 0.1}
    ''' <summary>
    ''' PVC_C names start with the inner diameter: "12,4/16 DN16" gives 0.0124.
    ''' </summary>
    Public Di_PVC_C() As Double = {0.0124, 0.0154, 0.0194, 0.0248, 0.031, 0.0388}
    ''' <summary>
    ''' PER follows the same rule as copper: "16x1,5" gives 16 - 3 = 13 mm = 0.013.
    ''' </summary>
    Public Di_PER() As Double = {0.0098, 0.013, 0.0162, 0.0204, 0.0262, 0.0326, 0.0408, 0.0514, 0.0614, 0.0736}
    Public Di_MultiC() As Double = {0.01, 0.012, 0.016, 0.02, 0.026}
    ''' <summary>
    ''' Every TA_DN row holds eight values. Keep the rows the same length so one column index works
    ''' across all diameters.
    ''' </summary>
    Public TA_DN10() As Double = {0, 0.09, 0.137, 0.26, 0.48, 0.826, 1.26, 1.47}                    'Longueur compensatrice Equivalente des accessoires
    Public TA_DN15() As Double = {0.127, 0.212, 0.314, 0.571, 0.877, 1.38, 1.98, 2.52}              ' suivant NF DTU 60.5  : 0.3, 0.5, 0.7, 1.3, 2.0, 3.1, 4.5, 5.8
    Public TA_DN20() As Double = {0.511, 0.757, 1.19, 1.9, 2.8, 3.87, 4.75, 5.7}                    ' unité : TA/DN² en lm/m²
    Public TA_DN25() As Double = {0.6, 1.03, 2.1, 3.62, 5.3, 6.9, 8.0, 8.7}
    Public TA_DN32() As Double = {1.14, 1.9, 3.1, 4.66, 7.1, 9.5, 11.8, 14.2}
    Public TA_DN40() As Double = {1.75, 3.3, 4.6, 6.1, 8.8, 12.6, 16.0, 19.2}
    Public TA_DN50() As Double = {2.56, 4.2, 7.2, 11.7, 16.2, 21.5, 26.5, 33.0}


    Public Reseau As New Installation
    Public Aff As New clsAffaire
    Public Exutoires As New List(Of Exutoire)   ' liste des exutoires connectés au réseau ainsi que les propriétés de ces exutoires. Voir la class d'exutoire

    'Déclaration des variables de travail des différents matériaux et accessoires connectés au réseau EF/ECS
    Public T_Cu As New Cuivre
    Public T_AG As New AG
    Public T_PER As New PER
    Public T_PVC_C As New PVC_C
    Public T_MultiC As New Multi_Couche
    Public T_PVC As New PVC

    ''' <summary>
    ''' Comma (44), backspace (8) and digits 48 to 57 pass through. Any other code returns 0, which
    ''' callers treat as a rejection.
    ''' </summary>
    Public Function checkAscii(ByVal keyAscii As Integer) As Integer
        Select Case Math.Abs(keyAscii)
            Case 44
            Case 8
            Case 48 To 57
            Case Else
                Return 0
        End Select
        Return Math.Abs(keyAscii)
    End Function
    ''' <summary>
    ''' Maps the unshifted AZERTY top row (&amp;, é, ", ', (, -, è, _, ç, à) to digits 1 to 0 so
    ''' numbers can be typed without Shift, and turns '.' into the comma decimal separator. Each
    ''' mapped key is appended at the end of the text whatever the caret position.
    ''' </summary>
    Public Sub Gestion_Keypress(ByRef ee As System.Windows.Forms.KeyPressEventArgs, ByVal text1 As TextBox, ByVal positif As Boolean)
        Dim kk As Integer
        kk = Asc(ee.KeyChar)
        ' When the whole text is selected, the next key replaces it. On an empty box this also
        ' fires, with no effect.
        If text1.SelectionLength = text1.Text.Length Then text1.Clear()
        If kk = 46 Then     ' point
            text1.Text = text1.Text & ","
            ' A position past the end leaves the caret at the end, so the next key appends.
            text1.SelectionStart = Len(text1.Text) + 1
            ee.Handled = True
        ElseIf kk = 38 Then    '  1 ou &
            text1.Text = text1.Text & "1"
            text1.SelectionStart = Len(text1.Text) + 1
            ee.Handled = True

        ElseIf kk = Asc("é") Then    ' 2 ou é
            text1.Text = text1.Text & "2"
            text1.SelectionStart = Len(text1.Text) + 1
            ee.Handled = True
        ElseIf kk = 34 Then    ' 3 ou "
            text1.Text = text1.Text & "3"
            text1.SelectionStart = Len(text1.Text) + 1
            ee.Handled = True
        ElseIf kk = 39 Then    ' 4 ou ' 
            text1.Text = text1.Text & "4"
            text1.SelectionStart = Len(text1.Text) + 1
            ee.Handled = True
        ElseIf kk = 40 Then    ' 5 ou (
            text1.Text = text1.Text & "5"
            text1.SelectionStart = Len(text1.Text) + 1
            ee.Handled = True
        ElseIf positif Then
            If kk = 45 Then    ' 6 ou -
                text1.Text = text1.Text & "6"
                text1.SelectionStart = Len(text1.Text) + 1
                ee.Handled = True
                Exit Sub
            End If
        End If
        ' This second chain runs for every key, including those already handled above. Those fall
        ' into the Else, where checkAscii returns 0 and they are only marked handled again.
        If kk = Asc("è") Then    ' 7 ou è
            text1.Text = text1.Text & "7"
            text1.SelectionStart = Len(text1.Text) + 1
            ee.Handled = True
        ElseIf kk = 95 Then    ' 8 ou _
            text1.Text = text1.Text & "8"
            text1.SelectionStart = Len(text1.Text) + 1
            ee.Handled = True
        ElseIf kk = Asc("ç") Then    ' 9 ou ç
            text1.Text = text1.Text & "9"
            text1.SelectionStart = Len(text1.Text) + 1
            ee.Handled = True
        ElseIf kk = Asc("à") Then    ' 0 ou à
            text1.Text = text1.Text & "0"
            text1.SelectionStart = Len(text1.Text) + 1
            ee.Handled = True
        Else
            kk = checkAscii(kk)
            If kk = 0 Then
                ee.Handled = True
            End If
        End If
    End Sub
    Public Sub Variables_generales()
        With Aff
            ' Paths are built from the current working directory, not the executable's folder, and
            ' have no trailing backslash.
            .msgData = System.IO.Directory.GetCurrentDirectory() & "\data"
            .msgResult = System.IO.Directory.GetCurrentDirectory() & "\Note_de_calcul"      ' répertoire de sauvegarde des résultats
            .i_data = 1                        ' numéro du dernier fichier de sauvegarde des données
            .i_result = 1                      ' numéro du dernier fichier de sauvegarde des resultats
            .Redacteur = "GalvoVel_Ingenierie"
            .Chantier = "A_définir"
            .Editeur = 1        '[identifiant de l'éditeur du réseau EF ou ECS 
        End With

    End Sub
    ''' <summary>
    ''' The settings file has a fixed layout read line by line. Verif stays True only if every line
    ''' parses. Fields set before a failing line keep their new values.
    ''' </summary>
    Public Sub Lecture_fichier_Ini(ByVal filename As String, ByRef Verif As Boolean)
        Dim paramFile As System.IO.StreamReader = Nothing
        Dim Ligne As String
        Dim Mots(20) As String
        Verif = True
        Try
            paramFile = System.IO.File.OpenText(filename)
            Ligne = paramFile.ReadLine()                       ' lecture de la première ligne (commentaire)
            Ligne = paramFile.ReadLine()                       ' lecture de la ligne vide
            Ligne = paramFile.ReadLine()                       ' lecture de la ligne suivante (commentaire)
            ' Redacteur and Chantier are taken as raw lines, like the two paths below.
            Aff.Redacteur = Ligne
            Ligne = paramFile.ReadLine()
            Aff.Chantier = Ligne
            Ligne = paramFile.ReadLine()
            ' Both paths are taken as raw lines: not lowercased, not split, and they may contain
            ' spaces.
            Aff.msgResult = Ligne
            Ligne = paramFile.ReadLine()
            Aff.msgData = Ligne
            Ligne = paramFile.ReadLine()
            Call LectureGen(Ligne, Mots)
            Aff.i_result = CInt(Mots(1))
            Aff.i_data = CInt(Mots(2))
            Ligne = paramFile.ReadLine()
            Call LectureGen(Ligne, Mots)
            Aff.Editeur = CInt(Mots(1))
            Ligne = paramFile.ReadLine()               ' Lecture de la ligne vide
            Ligne = paramFile.ReadLine()                       ' lecture de la ligne suivante (commentaire)
            ' LectureGen turns '.' into ',' before CDbl, which converts using the current culture.
            Call LectureGen(Ligne, Mots)
            Reseau.Pr_ES = CDbl(Mots(1))
            Reseau.Ycoef = CDbl(Mots(2))
            Reseau.ΔT_ECS = CDbl(Mots(3))
            Reseau.HMVC = CDbl(Mots(4))
            Reseau.HMVrd = CDbl(Mots(5))
            If Mots(6) <> "" Then Reseau.VlimIndiv = CDbl(Mots(6))

        Catch ex As Exception
            MsgBox("Erreur lors de la lecture du fichier: " & Environment.NewLine &
                   ex.Message & ex.StackTrace, MsgBoxStyle.Critical, "General: lecture fichier Ini")
            Verif = False

        Finally
            Mots = Nothing
            If Not (paramFile Is Nothing) Then
                paramFile.Close()
            End If
        End Try

    End Sub

    ''' <summary>
    ''' Splits a line on runs of spaces into Mots(1), Mots(2)..., lowercased, with the first '.' of
    ''' each token turned into ','. At most 15 tokens fit in tb, and a 16th raises
    ''' IndexOutOfRangeException. Slots past the last token keep whatever a previous call left in
    ''' the same array.
    ''' </summary>
    Private Sub LectureGen(ByVal Chaine As String, ByRef Mots() As String)
        Dim tb(15) As Integer
        Dim v2 As String
        Chaine = LCase(Chaine)
        Chaine = Trim(Chaine)                                           '  elimination des espaces en debut et en fin de ligne
        Mots(1) = Left(Chaine, 1)
        Dim ivar As Integer = Len(Chaine)
        Dim i As Integer = 0
        tb(1) = 1
        Dim p As Integer
        Mots(1) = Chaine
        Do
            i = i + 1
            ' tb(i) = 0 (no space left) marks the last token and ends the loop.
            p = InStr(1, Mots(i), " ", CompareMethod.Binary)           ' première position du séparateur d'espace (voir en parallele la procedure LectureChaine)
            tb(i) = p
            v2 = Mots(i)
            If (p <> 0) Then
                Mots(i) = Left(v2, p - 1)
                ' ivar holds the length of the remainder being split, so Right takes everything
                ' after the space.
                Mots(i + 1) = Right(v2, ivar - p)
                Mots(i + 1) = Trim(Mots(i + 1))              ' elimination des espaces avant le premier caractere
                ivar = Len(Mots(i + 1))
            End If
        Loop While tb(i) <> 0
        Dim Toti As Integer = i
        ivar = 0
        Do While ivar <= Toti
            p = InStr(1, Mots(ivar), ".", CompareMethod.Binary)
            If p <> 0 Then Mid(Mots(ivar), p) = ","
            ivar = ivar + 1
        Loop
        tb = Nothing
    End Sub
    ''' <summary>
    ''' Replaces '/', ' ' and ':' with '_' so the date text can go into a file name. Having no
    ''' spaces also lets Lecture_chaine read the name back as a single token.
    ''' </summary>
    Public Function Mise_en_Forme_date(ByVal Toto As String) As String
        Dim Mots As String
        Mots = Replace(Toto, "/", "_")
        Toto = Replace(Mots, " ", "_")
        Mots = Replace(Toto, ":", "_")
        Return Mots       'Mise_en_Forme_date
    End Function
    ''' <summary>
    ''' Same mapping as the three-argument overload. With entier True, both '.' and ',' are
    ''' swallowed, so only whole numbers can be typed.
    ''' </summary>
    Public Sub Gestion_Keypress(ByRef ee As System.Windows.Forms.KeyPressEventArgs, ByVal text1 As TextBox, ByVal positif As Boolean, ByVal entier As Boolean)
        Dim kk As Integer
        kk = Asc(ee.KeyChar)
        If text1.SelectionLength = text1.Text.Length Then text1.Clear()
        If kk = 46 Then     ' point
            If Not entier Then
                text1.Text = text1.Text & ","
                text1.SelectionStart = Len(text1.Text) + 1
            End If
            ee.Handled = True
        ElseIf kk = 44 And entier = True Then    ' virgule
            ee.Handled = True

        ElseIf kk = 38 Then    '  1 ou &
            text1.Text = text1.Text & "1"
            text1.SelectionStart = Len(text1.Text) + 1
            ee.Handled = True


        ElseIf kk = Asc("é") Then    ' 2 ou é
            text1.Text = text1.Text & "2"
            text1.SelectionStart = Len(text1.Text) + 1
            ee.Handled = True
        ElseIf kk = 34 Then    ' 3 ou "
            text1.Text = text1.Text & "3"
            text1.SelectionStart = Len(text1.Text) + 1
            ee.Handled = True
        ElseIf kk = 39 Then    ' 4 ou ' 
            text1.Text = text1.Text & "4"
            text1.SelectionStart = Len(text1.Text) + 1
            ee.Handled = True
        ElseIf kk = 40 Then    ' 5 ou (
            text1.Text = text1.Text & "5"
            text1.SelectionStart = Len(text1.Text) + 1
            ee.Handled = True
        ElseIf positif Then
            If kk = 45 Then    ' 6 ou -
                text1.Text = text1.Text & "6"
                text1.SelectionStart = Len(text1.Text) + 1
                ee.Handled = True
                Exit Sub
            End If
        End If
        If kk = Asc("è") Then    ' 7 ou è
            text1.Text = text1.Text & "7"
            text1.SelectionStart = Len(text1.Text) + 1
            ee.Handled = True
        ElseIf kk = 95 Then    ' 8 ou _
            text1.Text = text1.Text & "8"
            text1.SelectionStart = Len(text1.Text) + 1
            ee.Handled = True
        ElseIf kk = Asc("ç") Then    ' 9 ou ç
            text1.Text = text1.Text & "9"
            text1.SelectionStart = Len(text1.Text) + 1
            ee.Handled = True
        ElseIf kk = Asc("à") Then    ' 0 ou à
            text1.Text = text1.Text & "0"
            text1.SelectionStart = Len(text1.Text) + 1
            ee.Handled = True
        Else
            kk = checkAscii(kk)
            If kk = 0 Then
                ee.Handled = True
            End If
        End If
    End Sub


#Region "Sérialisation"
    ''' <summary>
    ''' i = 1 saves an EF/ECS network (network, outlets, job) and i = 2 a BECS network (network,
    ''' job). The index file Aff.FileName lists the XML base names one per line, in the order
    ''' DeSerializeData reads them back.
    ''' </summary>
    Public Sub SerializeData(ByVal i As Integer)
        Dim a_data As String = String.Empty
        Dim a_exutoire As String = String.Empty
        Dim a_aff As String = String.Empty

        Dim Fich As System.IO.StreamWriter = Nothing
        Try
            Fich = System.IO.File.CreateText(Aff.FileName)
            Select Case i
                Case 1
                    Fich.WriteLine("réseau EF ou ECS - Fichiers de sauvegarde de l'affaire")
                    a_data = "réseau_EF_ECS_" & Mise_en_Forme_date(CStr(DateTime.Now))
                    Fich.WriteLine(a_data)
                    a_exutoire = "Exutoire_" & Mise_en_Forme_date(CStr(DateTime.Now))
                    Fich.WriteLine(a_exutoire)
                Case 2
                    Fich.WriteLine("réseau BECS - Fichiers de sauvegarde de l'affaire")
                    a_data = "réseau_BECS_" & Mise_en_Forme_date(CStr(DateTime.Now))
                    Fich.WriteLine(a_data)
            End Select
            a_aff = "Fichier_Affaire_" & Mise_en_Forme_date(CStr(DateTime.Now))
            Fich.WriteLine(a_aff)
            Fich.Flush()
        Catch ex As Exception
            System.Windows.Forms.MessageBox.Show("Le fichier de sauvegarde ne peut être crée." +
                                                 Environment.NewLine +
                                                 "SVP, verifiez que le nom du fichier est correct, et que vouz avez la permission de lire ou d'écrire dans le répertoire indiqué." +
                                                 Environment.NewLine + Environment.NewLine +
                                                 "Erreur: " + ex.Message, "Sauvegarde des données",
                                                             System.Windows.Forms.MessageBoxButtons.OK,
                                                             System.Windows.Forms.MessageBoxIcon.Warning)
            Exit Sub
        Finally
            If Not (Fich Is Nothing) Then
                Fich.Close()
            End If
        End Try
        ' XML files go beside the index file, where DeSerializeData reads them, under the names
        ' just written to it.
        Dim Dossier As String = System.IO.Path.GetDirectoryName(Aff.FileName)
        Call SerializeSysKeys(Dossier & "\" & a_data & ".xml", Reseau)            '  Sauvegarde des données du réseau
        If (i = 1) Then
            Call SerializeSysKeys(Dossier & "\" & a_exutoire & ".xml", Exutoires)    '  Sauvegarde des données des exutoires
        End If
        Call SerializeSysKeys(Dossier & "\" & a_aff & ".xml", Aff)             '  Sauvegarde des données de l'affaire
    End Sub

    Private Sub SerializeSysKeys(ByVal Path As String, ByVal Objet As Object)
        Try
            Call SaveXmlData(Path, Objet)
        Catch ex As Exception
            System.Windows.Forms.MessageBox.Show("Problème de sérialisation!" +
                                                 Environment.NewLine +
                                                 "Erreur: " + ex.Message, "Sauvegarde des données",
                                                             System.Windows.Forms.MessageBoxButtons.OK,
                                                             System.Windows.Forms.MessageBoxIcon.Warning)

        End Try
    End Sub

    Private Sub SaveXmlData(ByVal Path As String, ByVal Objet As Object)
        ' The serializer uses the runtime type of Objet, so the XML root matches the concrete
        ' class.
        Dim ts As Type = Objet.GetType()
        Dim xs As New Xml.Serialization.XmlSerializer(ts)
        'Creation du repertoire de stockage du fichier de sauvegarde si inexistant.
        'Il existe toujours un chemin puisque on utilise comme chemin par défaut le chemin du dernier fichier chargé
        Dim fi As New System.IO.FileInfo(Path)
        If Not fi.Directory.Exists Then System.IO.Directory.CreateDirectory(fi.DirectoryName)

        ' FileMode.Create overwrites an existing file of the same name.
        Using fs As New System.IO.FileStream(Path, IO.FileMode.Create,
                                    IO.FileAccess.Write)
            xs.Serialize(fs, Objet)
            fs.Close()
        End Using


    End Sub
    ''' <summary>
    ''' Verif is only ever set to False here, so the caller must set it True first. i must match the
    ''' value used when saving, or the index lines are read in the wrong order.
    ''' </summary>
    Public Sub DeSerializeData(ByVal i As Integer, ByVal Racine As String, ByRef Verif As Boolean)
        Dim Ligne As String
        Dim Mots(20) As String

        Dim a_data As String = String.Empty
        Dim a_exutoire As String = String.Empty
        Dim a_aff As String = String.Empty

        Dim Fich As System.IO.StreamReader = Nothing
        Try
            Fich = System.IO.File.OpenText(Aff.FileName)
            Ligne = Fich.ReadLine()                       ' lecture de la première ligne (commentaire)
            Ligne = Fich.ReadLine()                       ' Lecture de la ligne suivante
            ' Lecture_chaine lowercases the name. The file still opens because Windows file names
            ' are case-insensitive.
            Call Lecture_chaine(Ligne, Mots)
            a_data = Mots(1)
            If (i = 1) Then
                Ligne = Fich.ReadLine()                       ' Lecture de la ligne suivante
                Call Lecture_chaine(Ligne, Mots)
                a_exutoire = Mots(1)
            End If
            Ligne = Fich.ReadLine()                       ' Lecture de la ligne suivante
            Call Lecture_chaine(Ligne, Mots)
            a_aff = Mots(1)

        Catch ex As Exception
            System.Windows.Forms.MessageBox.Show("Le fichier de sauvegarde ne peut être lu." +
                                                 Environment.NewLine +
                                                 "SVP, verifiez que le nom du fichier est correct, et que vouz avez la permission de lire ou d'écrire dans le répertoire indiqué." +
                                                 Environment.NewLine + Environment.NewLine +
                                                 "Erreur: " + ex.Message, "Lecture des données",
                                                             System.Windows.Forms.MessageBoxButtons.OK,
                                                             System.Windows.Forms.MessageBoxIcon.Warning)
            Verif = False

        Finally
            If Not (Fich Is Nothing) Then
                Fich.Close()
            End If
        End Try
        ' In this branch Racine is joined to the file name with no separator, so it must already
        ' end with '\'.
        If Racine & "\" <> Aff.msgData Then   ' le nom de la racine est différent de celui enregistré dans les données de l'affaire
            Call DeSerializeSysKeys(Racine & a_data & ".xml", Reseau, 1, Verif)            '  Lecture des données du réseau
            If (i = 1) Then
                Call DeSerializeSysKeys(Racine & a_exutoire & ".xml", Exutoires, 2, Verif)    '  Lecture des données des exutoires
            End If
            Call DeSerializeSysKeys(Racine & a_aff & ".xml", Aff, 5, Verif)             '  Lecture des données de l'affaire

        Else
            Call DeSerializeSysKeys(Aff.msgData & "\" & a_data & ".xml", Reseau, 1, Verif)            '  Lecture des données du réseau
            If (i = 1) Then
                Call DeSerializeSysKeys(Aff.msgData & "\" & a_exutoire & ".xml", Exutoires, 2, Verif)    '  Lecture des données des exutoires
            End If
            ' Aff is replaced last because the two paths above are built from the Aff.msgData in
            ' force before this load.
            Call DeSerializeSysKeys(Aff.msgData & "\" & a_aff & ".xml", Aff, 5, Verif)             '  Lecture des données de l'affaire

        End If
    End Sub

    ''' <summary>
    ''' i selects which module field receives the result: 1 Reseau, 2 Exutoires, 5 Aff. With 3 or 4
    ''' the file is read but the object is discarded.
    ''' </summary>
    Private Sub DeSerializeSysKeys(ByVal Path As String, ByVal Objet As Object, ByVal i As Integer, ByRef Verif As Boolean)
        Try
            Call LoadXmlData(Path, Objet)
            Select Case i
                Case 1
                    Reseau = CType(Objet, Installation)
                Case 2
                    Exutoires = CType(Objet, List(Of Exutoire))
                Case 3

                Case 4

                Case 5
                    Aff = CType(Objet, clsAffaire)

            End Select
        Catch ex As Exception
            System.Windows.Forms.MessageBox.Show("Problème de Désérialisation!" +
                                                 Environment.NewLine +
                                                 "Erreur: " + ex.Message, "Lecture des données",
                                                             System.Windows.Forms.MessageBoxButtons.OK,
                                                             System.Windows.Forms.MessageBoxIcon.Warning)
            Verif = False

        End Try

    End Sub
    ''' <summary>
    ''' Objet only supplies the type for XmlSerializer, so it must not be Nothing. The ByRef result
    ''' replaces the caller's local, not the module field.
    ''' </summary>
    Private Sub LoadXmlData(ByVal Path As String, ByRef Objet As Object)  ' objet est de type object
        Dim ts As Type = Objet.GetType()
        Dim xs As New Xml.Serialization.XmlSerializer(ts)
        Dim fi As New System.IO.FileInfo(Path)
        If Not fi.Directory.Exists Then
            System.IO.Directory.CreateDirectory(fi.DirectoryName)
        End If

        Using fs As New System.IO.FileStream(Path, IO.FileMode.Open, IO.FileAccess.Read)
            Objet = xs.Deserialize(fs)
            fs.Close()
        End Using

    End Sub
    ''' <summary>
    ''' Like LectureGen but accepts up to 20 tokens, since a 21st would write past Mots. A ' starts
    ''' a comment: a line beginning with ' leaves Mots(1) = "'" and the other slots unchanged, and
    ''' text after a later ' is dropped.
    ''' </summary>
    Private Sub Lecture_chaine(ByVal Chaine As String, ByRef Mots() As String)
        Dim tb(20) As Integer
        Dim v2 As String
        Dim ivar, jvar As Integer

        Chaine = LCase(Chaine)
        Chaine = Trim(Chaine)                                           '  elimination des espaces en debut et en fin de ligne
        Mots(1) = Left(Chaine, 1)

        If (Mots(1) = "'") Then Exit Sub              ' si commentaire declare par une ' en début de ligne; on n'analyse pas le reste de la ligne !!

        jvar = InStr(1, Chaine, "'")
        If jvar <> 0 Then
            Chaine = Left(Chaine, jvar - 1)
            Chaine = Trim(Chaine)
        End If
        ivar = Len(Chaine)
        Dim i As Integer = 0

        tb(1) = 1
        Dim p As Integer
        Mots(1) = Chaine
        Do
            i = i + 1
            p = InStr(1, Mots(i), " ")           ' première position du séparateur d'espace
            tb(i) = p
            v2 = Mots(i)
            If (p <> 0) Then
                Mots(i) = Left(v2, p - 1)
                Mots(i + 1) = Right(v2, ivar - p)
                Mots(i + 1) = Trim(Mots(i + 1))              ' elimination des espaces avant le premier caractere
                ivar = Len(Mots(i + 1))
            End If
        Loop While tb(i) <> 0
        Dim Toti As Integer = i

        ivar = 0
        Do While ivar <= Toti
            p = InStr(1, Mots(ivar), ".")
            If p <> 0 Then Mid(Mots(ivar), p) = ","
            ivar = ivar + 1
        Loop
        tb = Nothing
    End Sub

#End Region
End Module
