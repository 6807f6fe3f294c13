' Translates interface text through numbered IDs looked up in per-language CSV tables.
' loadResources fills the lingue cache, and lr reads one string for CurrentLanguage, loading the
' cache on first use. The translate routines walk forms, controls and menus, and set each
' element's text from the ID in its Tag. When an ID or language is missing, the element keeps its
' current text, because that text is passed as the default.
Imports System.Reflection

Module Traduzione

    ''' <summary>
    ''' Maps an uppercase language code, taken from the file name, to that language's texts by ID;
    ''' stays Nothing until the first load.
    ''' </summary>
    Friend lingue As Dictionary(Of String, Dictionary(Of Int32, String))

    ''' <summary>
    ''' legge tutte le lingue e le carica in un dictionary
    ''' </summary>
    Friend Sub loadResources()
        lingue = New Dictionary(Of String, Dictionary(Of Int32, String))

        Dim pathFileInput As String = System.Reflection.Assembly.GetExecutingAssembly().Location
        Dim sPath As String = IO.Path.GetDirectoryName(pathFileInput) & "/Language/"
        Dim aV As FileVersionInfo = FileVersionInfo.GetVersionInfo(pathFileInput)
        Dim appName As String = aV.ProductName & "_"

        ' The search is recursive under Language beside the executable, and only names starting
        ' with the product name plus an underscore are taken; for product APP, APP_it.csv becomes
        ' code IT.
        Dim files As String() = System.IO.Directory.GetFiles(sPath, appName & "*.csv", System.IO.SearchOption.AllDirectories)
        For Each lan As String In files
            Dim sLan As String = System.IO.Path.GetFileNameWithoutExtension(lan).Replace(appName, "").Replace(".csv", "").ToUpper()
            Dim l As New Dictionary(Of Int32, String)
            For Each riga As String In IO.File.ReadAllLines(lan)
                If String.IsNullOrEmpty(riga) Then Continue For
                ' Of each line with at least four fields, only the first (parsed as the ID) and
                ' the fourth (the text) are kept; for a repeated ID the first line wins.
                Dim v As String() = riga.Split(";"c)
                If v.Length < 4 Then Continue For
                Dim key As Int32 = Int32.Parse(v(0))
                If Not l.ContainsKey(key) Then
                    l.Add(key, v(3))
                End If
            Next
            lingue.Add(sLan, l)
        Next
    End Sub

    ''' <summary>
    ''' Funzione che restituisce una traduzione del testo inserito come ID
    ''' I testi sono contenuti in file che devono essere nella directory '\language\'
    ''' e chiamati NomeApp_CodiceLingua.csv (es. APPLICAZIONE_IT.csv, APPLICAZIONE_EN.csv)
    ''' la codifica e' Key;Area;TextEng;TextInt
    ''' </summary>
    ''' <param name="ID">int integer identificativo del testo da tradurre</param>
    ''' <param name="defaultText">string di default, appare se non viene trovata la traduzione</param>
    ''' <returns>string testo tradotto nella lingua corrente</returns>
    Public Function lr(ID As Int32, Optional defaultText As String = "") As String
        If lingue Is Nothing Then
            loadResources()
        End If
        ' CurrentLanguage must match the uppercase code built from the file name, otherwise every
        ' ID falls back to defaultText.
        If lingue.ContainsKey(CurrentLanguage) AndAlso lingue(CurrentLanguage).ContainsKey(ID) Then Return lingue(CurrentLanguage)(ID) Else Return defaultText
    End Function

    Property CurrentLanguage As String

    Public Sub translateForm(ByRef frm As Form)
        translateControls(frm.Controls)
        'translate titolo maschera
        frm.Text = lr(CInt(frm.Tag), frm.Text)
    End Sub

    Public Sub translateControls(ByRef controls As Control.ControlCollection)

        For Each co As Control In controls
            ' Containers are entered before being translated themselves, so nested panels and tab
            ' pages are reached.
            If co.Controls.Count > 0 Then
                translateControls(co.Controls)
            End If
            'translate
            translateCore(co)
        Next

    End Sub

    Private Sub translateCore(ByVal c As Object)
        Dim valore As Int32 = -1
        ' c is late-bound, and Tag is converted to an ID inside lr; a missing or non-numeric Tag
        ' raises an error that the empty Catch absorbs, leaving the element unchanged.
        Try
            ' Type names are compared exactly, so a subclass of a listed control keeps its text.
            Dim t As String = c.GetType().ToString()
            If t = GetType(Label).ToString Then
                DirectCast(c, Label).Text = lr(c.Tag, c.Text)
            ElseIf t = GetType(Button).ToString Then
                DirectCast(c, Button).Text = lr(c.Tag, c.Text)
            ElseIf t = GetType(CheckBox).ToString Then
                DirectCast(c, CheckBox).Text = lr(c.Tag, c.Text)
            ElseIf t = GetType(RadioButton).ToString Then
                DirectCast(c, RadioButton).Text = lr(c.Tag, c.Text)
            ElseIf t = GetType(ComboBox).ToString Then
                Exit Sub
            ElseIf t = GetType(ToolStripMenuItem).ToString Then
                c.Text = lr(c.Tag, c.Text)
            ElseIf t = GetType(ToolStripButton).ToString Then
                DirectCast(c, ToolStripButton).Text = lr(c.Tag, c.Text)
                ' The tooltip holds a second ID; Val gives 0 for non-numeric text, so "105" looks
                ' up entry 105, while plain words are left as they are.
                valore = CInt(Val(DirectCast(c, ToolStripButton).ToolTipText))
                If valore > 0 Then
                    DirectCast(c, ToolStripButton).ToolTipText = lr(valore, c.ToolTipText)
                End If
            ElseIf t = GetType(TabPage).ToString Then
                DirectCast(c, TabPage).Text = lr(c.Tag, c.Text)
                valore = CInt(Val(DirectCast(c, TabPage).ToolTipText))
                If valore > 0 Then
                    DirectCast(c, TabPage).ToolTipText = lr(valore, c.ToolTipText)
                End If
            End If

        Catch ex As Exception

        End Try

    End Sub

    Public Sub translateContextMenu(ByVal cMenu As ContextMenuStrip)
        For i As Integer = 0 To cMenu.Items.Count - 1
            translateCore(cMenu.Items(i))
        Next
    End Sub

    Public Sub translateMenu(ByVal menu As MenuStrip)

        ' Visits the menu bar items and one level of their drop-downs; deeper submenus are not
        ' reached.
        For Each menuItem As ToolStripMenuItem In menu.Items
            translateCore(menuItem)
            For Each subItem In menuItem.DropDownItems
                translateCore(subItem)
            Next
        Next

    End Sub

End Module
