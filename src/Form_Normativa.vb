' Collects a shallow foundation's geometry, loads, slope data, soil category, method and a layered
' soil profile, runs a CalcoloNormativa calculation, and shows its results. Input flows from the
' controls through GuiToNormativa into a CalcoloNormativa, and the result values are written back
' into read-only text boxes. Salva uses the same GuiToNormativa snapshot to write a versioned
' binary file, and Apri reads the same fields back in the same order and pushes them through
' InitGui. ActiveDocument holds the path that both of them use. The report menu builds plain text
' from whatever the labels and boxes currently show.
Imports System.IO
Imports System.Math
Imports Solver.PQL.DatiInput
Imports System.Reflection
Imports System.Text

Public Class Form_Normativa

    Private fileExt As String = ".pql"
    Private _activeDocument As String
    ''' <summary>
    ''' Path of the file in use, or empty when there is none. The setter keeps the title and the
    ''' Salva item in step: "calc.pql" gives the title "PQL | calc.pql" and enables Salva, while ""
    ''' gives "PQL" and disables it.
    ''' </summary>
    Public Property ActiveDocument As String
        Get
            Return _activeDocument
        End Get
        Set(value As String)
            _activeDocument = value
            Me.Text = "PQL" & If(String.IsNullOrEmpty(value), "", " | " & value)
            TSMI_Salva.Enabled = Not String.IsNullOrEmpty(value)
        End Set
    End Property
    ''' <summary>
    ''' Last result from Calcola, set only in B_Calcola_Click. If a later calculation throws, the
    ''' assignment never happens and the previous result stays.
    ''' </summary>
    Public Risultati As Risultati

    Public Sub New()
        ' The parameterless form defaults to French.
        Me.New("FR")
    End Sub

    Public Sub New(lingua As String)
        InitializeComponent()
        ' The language is upper-cased and stored before any translate call or InizializzaDesign
        ' runs, so every lookup after it uses that language. Input such as "fr" and "FR" is
        ' treated the same way.
        lingua = lingua.ToUpper()
        Traduzione.CurrentLanguage = lingua
        Traduzione.translateForm(Me)
        Traduzione.translateContextMenu(ContextMenuStrip1)
        Traduzione.translateMenu(Me.MenuStrip1)
        Me.InizializzaDesign()
        Me.Text = "PQL"
        ' Setting this runs the property setter, which also disables Salva until a path exists.
        Me.ActiveDocument = ""
    End Sub

    Public Sub New(lingua As String, fondazione As Fondazione, azioni As Azioni, stratigrafia As List(Of Strato), distanzaFondazionePendio As Double, inclPendio As Double, catTerreno As CategorieTerreno, metodo As Metodi, inFalda As Boolean)
        ' The chained constructor must build and fill the combo lists first, because InitGui
        ' assigns SelectedIndex values that need those items to exist.
        Me.New(lingua)
        Me.InitGui(fondazione, azioni, stratigrafia, distanzaFondazionePendio, inclPendio, catTerreno, metodo, inFalda)
    End Sub

    Private Sub Form_Normativa_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Shows the running assembly's version number in a menu item.
        Me.VersToolStripMenuItem.Text = System.Reflection.Assembly.GetExecutingAssembly().GetName().Version.ToString()
    End Sub

    ''' <summary>
    ''' Copies a model into the controls. Enum and integer values are assigned directly as combo
    ''' indexes, so a value outside the list (3, 4, 2 and 4 items) throws. Doubles are formatted
    ''' with "0.00" in the current culture, so 1.234 shows as 1.23. Grid cells get the raw doubles
    ''' with no formatting.
    ''' </summary>
    Private Sub InitGui(fondazione As Fondazione, azioni As Azioni, stratigrafia As List(Of Strato), distanzaFondazionePendio As Double, inclPendio As Double, catTerreno As CategorieTerreno, metodo As Metodi, inFalda As Boolean)

        With fondazione
            ' Setting SelectedIndex raises CB_TipoFondazione_SelectedIndexChanged, which updates
            ' the load unit labels to match.
            CB_TipoFondazione.SelectedIndex = .Tipologia
            TB_B.Text = .B.ToString("0.00")
            TB_L.Text = .L.ToString("0.00")
            TB_D.Text = .D.ToString("0.00")
            TB_S.Text = .S.ToString("0.00")
        End With

        With azioni
            CB_TipoAzioni.SelectedIndex = .Tipo
            TB_Vd.Text = .Vd.ToString("0.00")
            TB_Hdb.Text = .Hdb.ToString("0.00")
            TB_Mdb.Text = .Mdb.ToString("0.00")
            TB_Hdl.Text = .Hdl.ToString("0.00")
            TB_Mdl.Text = .Mdl.ToString("0.00")
        End With

        ' Existing rows are removed first, so the loaded profile replaces the grid instead of
        ' adding to it.
        Me.DataGridView1.Rows.Clear()
        For Each s As Strato In stratigrafia
            Dim row As New DataGridViewRow()
            With row
                ' CreateCells builds one cell per grid column (seven), so Cells(0) to Cells(6)
                ' exist.
                .CreateCells(Me.DataGridView1)
                .Cells(0).Value = s.Spessore
                .Cells(1).Value = s.Em
                .Cells(2).Value = s.Pl_Star
                .Cells(3).Value = s.Gamma
                .Cells(4).Value = s.GammaSaturo
                .Cells(5).Value = s.Phi
                .Cells(6).Value = s.C
            End With
            Me.DataGridView1.Rows.Add(row)
        Next

        TB_DistFondPendio.Text = distanzaFondazionePendio.ToString("0.00")
        TB_InclPendio.Text = inclPendio.ToString("0.00")

        ' This also raises CB_Metodo_SelectedIndexChanged, which relabels grid column 2 and the
        ' equivalent-value result.
        CB_Metodo.SelectedIndex = metodo
        Me.Check_Falda.Checked = inFalda

        CB_CategoriaTerreno.SelectedIndex = catTerreno

    End Sub

    ''' <summary>
    ''' Fills the combos and builds the grid. The position of each item is the integer passed on as
    ''' tipologia, tipo, metodo or category, and it is written into saved files. Reordering the
    ''' items therefore changes what existing files and computations mean.
    ''' </summary>
    Private Sub InizializzaDesign()

        With Me.CB_TipoFondazione.Items
            .Clear()
            .Add(Traduzione.lr(192, "Nastriforme"))
            .Add(Traduzione.lr(203, "Rettangolare"))
            .Add(Traduzione.lr(204, "Circolare"))
        End With
        With Me.CB_TipoAzioni.Items
            .Clear()
            .Add(Traduzione.lr(186, "SLU Transitoria"))
            .Add(Traduzione.lr(187, "SLE Caratteristica"))
            .Add(Traduzione.lr(185, "SLE Quasi permanente"))
            .Add(Traduzione.lr(198, "SLU Accidentale"))

        End With
        With Me.CB_Metodo.Items
            .Clear()
            .Add(Traduzione.lr(177, "Pressiometrico"))
            .Add(Traduzione.lr(176, "Penetrometrico"))
        End With
        With Me.CB_CategoriaTerreno.Items
            .Clear()
            .Add(Traduzione.lr(200, "Argille e limi"))
            .Add(Traduzione.lr(182, "Sabbie e ghiaie"))
            .Add(Traduzione.lr(191, "Gessi"))
            .Add(Traduzione.lr(193, "Rocce alterate"))
        End With

        ' The seven column positions match the Strato constructor's argument order used in
        ' InitGui, GuiToNormativa, Salva and Apri.
        Me.DataGridView1.ColumnCount = 7
        Me.DataGridView1.Columns(0).HeaderText = Traduzione.lr(145, "Spessore") & Environment.NewLine & "[m]"
        Me.DataGridView1.Columns(1).HeaderText = Traduzione.lr(114, "Modulo pressiometrico") & Environment.NewLine & "[MPa]"
        Me.DataGridView1.Columns(2).HeaderText = Traduzione.lr(210, "Pressione limite netta") & Environment.NewLine & "[MPa]"
        Me.DataGridView1.Columns(3).HeaderText = Traduzione.lr(211, "Peso unità di volume") & Environment.NewLine & "[kN/m³]"
        Me.DataGridView1.Columns(4).HeaderText = Traduzione.lr(212, "Peso unità di volume saturo") & Environment.NewLine & "[kN/m³]"
        Me.DataGridView1.Columns(5).HeaderText = Traduzione.lr(213, "Angolo di resistenza al taglio") & Environment.NewLine & "[°]"
        Me.DataGridView1.Columns(6).HeaderText = Traduzione.lr(214, "Coesione") & Environment.NewLine & "[kPa]"
        Me.DataGridView1.AllowUserToAddRows = False
        Me.DataGridView1.AllowUserToDeleteRows = False
        Me.DataGridView1.AllowUserToOrderColumns = False
        Me.DataGridView1.RowHeadersVisible = False
        Me.DataGridView1.AllowUserToResizeRows = False
        For Each column As DataGridViewColumn In Me.DataGridView1.Columns
            ' Each column gets an equal share, rounded down. A 700-pixel grid gives 100 per
            ' column, and a 705-pixel grid still gives 100, leaving 5 pixels over.
            column.Width = Math.Floor(Me.DataGridView1.Width / Me.DataGridView1.Columns.Count)
            column.HeaderCell.Style.Alignment = DataGridViewContentAlignment.TopCenter
        Next


        ' These run after the columns exist because the CB_Metodo handler writes the header of
        ' Columns(2). Selecting index 0 also runs the handlers so the labels match the defaults.
        Me.CB_TipoFondazione.SelectedIndex = 0
        Me.CB_TipoAzioni.SelectedIndex = 0
        Me.CB_Metodo.SelectedIndex = 0
        Me.CB_CategoriaTerreno.SelectedIndex = 0

    End Sub

    Private Sub B_Calcola_Click(sender As Object, e As EventArgs) Handles B_Calcola.Click
        Try
            ' Builds the model with validation on, so a layer with zero or negative thickness
            ' stops the calculation here.
            Dim Calcolo As CalcoloNormativa = Me.GuiToNormativa()
            Me.Risultati = Calcolo.Calcola()
            ' Only runs when Calcola returns. Any exception from parsing, validation or
            ' calculation goes to the Catch, and the result boxes keep their previous values.
            With Me.Risultati
                Me.tb_eb.Text = .eB.ToString("0.00")
                Me.tb_el.Text = .eL.ToString("0.00")
                Me.TB_hr.Text = .hr.ToString("0.00")
                Me.tb_plE.Text = .plEqcE.ToString("0.00")
                Me.TB_De.Text = .de.ToString("0.00")
                Me.TB_kpkc.Text = .kpKc.ToString("0.00")
                Me.TB_ie.Text = .iE.ToString("0.00")
                Me.TB_iDelta.Text = .iDelta.ToString("0.00")
                Me.TB_IBeta.Text = .iBeta.ToString("0.00")
                Me.TB_QNet.Text = .qNet.ToString("0.00")
                Me.TB_R0.Text = .r0.ToString("0.00")
                Me.TB_Rvd.Text = .rvd.ToString("0.00")
                Me.TB_Verifica.Text = If(.verificato, Traduzione.lr(181, "Verificata"), Traduzione.lr(184, "Non verificata"))
            End With
        Catch ex As Exception
            Dim msg As String = ""
            msg &= Traduzione.lr(179, "Non è stato possibile effettuare il calcolo.") & Environment.NewLine & Environment.NewLine & Traduzione.lr(183, "Messaggio errore:") & " """ & ex.Message & """"
            MessageBox.Show(msg, Traduzione.lr(194, "Errore"), MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Reads every input control into a new CalcoloNormativa. Fondazione takes D, S, B, L in that
    ''' order, not the on-screen order B, L, D, S, and Salva and Apri use the same order. Pass
    ''' controlli = False to skip the thickness check, as Salva does.
    ''' </summary>
    Private Function GuiToNormativa(Optional controlli As Boolean = True) As CalcoloNormativa
        Dim tipologia As Integer = Me.CB_TipoFondazione.SelectedIndex
        Dim fondazione = New Fondazione(tipologia, Utility.ValR(Me.TB_D.Text), Utility.ValR(Me.TB_S.Text), Utility.ValR(Me.TB_B.Text), Utility.ValR(Me.TB_L.Text))

        Dim tipo As Integer = Me.CB_TipoAzioni.SelectedIndex
        Dim azioni = New Azioni(tipo, Utility.ValR(Me.TB_Vd.Text), Utility.ValR(Me.TB_Hdb.Text), Utility.ValR(Me.TB_Mdb.Text), Utility.ValR(Me.TB_Hdl.Text), Utility.ValR(Me.TB_Mdl.Text))

        Dim distFondPendio As Double = Utility.ValR(Me.TB_DistFondPendio.Text)
        Dim inclPendio As Double = Utility.ValR(Me.TB_InclPendio.Text)

        Dim metodo As Metodi = Me.CB_Metodo.SelectedIndex

        Dim stratigrafia = New List(Of Strato)
        For Each s As DataGridViewRow In Me.DataGridView1.Rows
            With s
                ' Cell values are passed as objects, not text. A row added from the context menu
                ' has empty cells until the user edits it.
                Dim stra = New Strato(Utility.ValR(.Cells(0).Value), Utility.ValR(.Cells(1).Value), Utility.ValR(.Cells(2).Value), Utility.ValR(.Cells(3).Value), Utility.ValR(.Cells(4).Value), Utility.ValR(.Cells(5).Value), Utility.ValR(.Cells(6).Value))
                ' Only thickness is validated. A value of 0 or -1 throws before the layer is
                ' added, so no partial model is returned.
                If controlli AndAlso stra.Spessore <= 0 Then
                    Throw New Exception(Traduzione.lr(178, "Lo spessore degli strati deve essere un numero positivo."))
                End If
                stratigrafia.Add(stra)
            End With
        Next

        ' The soil category index is passed straight from the combo, so its item order defines the
        ' category.
        Return New CalcoloNormativa(fondazione, azioni, stratigrafia, distFondPendio, inclPendio, metodo, Me.CB_CategoriaTerreno.SelectedIndex, Me.Check_Falda.Checked)

    End Function

    Private Sub B_Annulla_Click(sender As Object, e As EventArgs) Handles B_Annulla.Click
        ' Closes without saving or asking.
        Me.Close()
    End Sub

    Private Sub CB_TipoFondazione_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CB_TipoFondazione.SelectedIndexChanged

        Dim um As String = "kN"
        ' Index 0 is the first item added in InizializzaDesign. The vertical and both horizontal
        ' load labels follow the choice, while the moment unit labels are left unchanged.
        If Me.CB_TipoFondazione.SelectedIndex = 0 Then
            ' Solo nastriforme verifica metro lineare
            um = "kN/ml"
        End If

        Me.L_um_vd.Text = um
        Me.L_um_hdb.Text = um
        Me.L_um_hdl.Text = um

    End Sub

    Private Sub CB_Metodo_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CB_Metodo.SelectedIndexChanged
        ' Grid column 2 holds limit pressure for index 0 and cone resistance otherwise. Both are
        ' stored in Strato.Pl_Star, so switching the method changes only the meaning of the stored
        ' number. The report reads Label48 and Label49, so it follows this choice.
        If Me.CB_Metodo.SelectedIndex = 0 Then
            Me.Label48.Text = Traduzione.lr(116, "Pressione limite netta equivalente")
            Me.Label49.Text = "plE"
            Me.DataGridView1.Columns(2).HeaderText = Traduzione.lr(210, "Pressione limite netta") & Environment.NewLine & "[MPa]"
        Else
            Me.Label48.Text = Traduzione.lr(196, "Resistenza di punta equivalente")
            Me.Label49.Text = "qcE"
            Me.DataGridView1.Columns(2).HeaderText = Traduzione.lr(215, "Resistenza di punta") & Environment.NewLine & "[MPa]"
        End If
    End Sub

#Region "File"

    ''' <summary>
    ''' Visits only the form's direct child controls, in four passes. Controls nested inside
    ''' containers are not reached. Combos that have items go back to index 0, which runs their
    ''' change handlers again.
    ''' </summary>
    Private Sub ClearForm()

        ' Clear text
        For Each ctl As Control In Me.Controls
            If TypeOf ctl Is TextBox Then
                CType(ctl, TextBox).Text = String.Empty
            End If
        Next

        ' Clear check
        For Each ctl As Control In Me.Controls
            If TypeOf ctl Is CheckBox Then
                CType(ctl, CheckBox).Checked = False
            End If
        Next

        ' Clear Datagridview
        For Each ctl As Control In Me.Controls
            If TypeOf ctl Is DataGridView Then
                CType(ctl, DataGridView).Rows.Clear()
            End If
        Next

        ' Reset combobox
        For Each ctl As Control In Me.Controls
            If TypeOf ctl Is ComboBox Then
                With CType(ctl, ComboBox)
                    If .Items.Count > 0 Then
                        .SelectedIndex = 0
                    End If
                End With
            End If
        Next
    End Sub

    '''<summary>
    '''NUOVO
    '''</summary>
    Private Sub TSMI_Nuovi_Click(sender As Object, e As EventArgs) Handles TSMI_Nuovi.Click
        ' The path is cleared before the form, so Salva is disabled while the form is empty.
        Me.ActiveDocument = ""
        Me.ClearForm()
    End Sub

    '''<summary>
    '''SALVA CON NOME
    '''</summary>
    Private Sub TSMI_SalvaConNome_Click(sender As Object, e As EventArgs) Handles TSMI_SalvaConNome.Click
        Using saveDialog = New SaveFileDialog
            saveDialog.Filter = "PQL file|*" & fileExt
            If saveDialog.ShowDialog = DialogResult.OK Then
                ' The chosen path is stored first because Salva reads it from ActiveDocument.
                ' Reusing the click handler means a failed write also clears the path again.
                Me.ActiveDocument = saveDialog.FileName
                TSMI_Salva_Click(Nothing, EventArgs.Empty)
            End If
        End Using
    End Sub

    '''<summary>
    '''SALVA
    '''</summary>
    Private Sub TSMI_Salva_Click(sender As Object, e As EventArgs) Handles TSMI_Salva.Click
        Try
            Me.Salva()
        Catch ex As Exception
            ' The message gives no exception detail. Clearing the path then disables Salva, so the
            ' user has to choose a path again with Save As.
            MessageBox.Show(Traduzione.lr(190, "Qualcosa è andato storto durante il salvataggio del file."), Traduzione.lr(194, "Errore"), MessageBoxButtons.OK, MessageBoxIcon.Error)
            Me.ActiveDocument = ""
        End Try
    End Sub

    ''' <summary>
    ''' Binary layout: Int32 version, then Tipologia and the four doubles D, S, B, L, then Tipo and
    ''' the five action doubles, then Metodo, CategoriaTerreno, two slope doubles, one Boolean byte,
    ''' an Int32 layer count, and seven doubles per layer. With the Int32 reads in Apri, a file with
    ''' two layers is 225 bytes. Apri must read in exactly this order.
    ''' </summary>
    Private Sub Salva()

        ' Must match the only version Apri accepts. Change both together whenever the layout
        ' changes.
        Dim fileVersion As Integer = 1

        ' Validation is off so an unfinished profile, for example with zero-thickness layers, can
        ' still be saved.
        Dim Calcolo As CalcoloNormativa = Me.GuiToNormativa(False)

        ' FileMode.Create overwrites any existing file at that path.
        Dim stream = New FileStream(Me.ActiveDocument, FileMode.Create)
        Using writer = New BinaryWriter(stream)

            writer.Write(fileVersion)

            With Calcolo.Fondazione
                writer.Write(.Tipologia)
                writer.Write(.D)
                writer.Write(.S)
                writer.Write(.B)
                writer.Write(.L)
            End With

            With Calcolo.Azioni
                writer.Write(.Tipo)
                writer.Write(.Vd)
                writer.Write(.Hdb)
                writer.Write(.Mdb)
                writer.Write(.Hdl)
                writer.Write(.Mdl)
            End With

            With Calcolo
                writer.Write(.Metodo)
                writer.Write(.CategoriaTerreno)
                writer.Write(.DistFondPendio)
                writer.Write(.InclPendio)
                writer.Write(.InFalda)

                ' The count comes before the layers so the reader knows how many 56-byte layer
                ' records follow.
                writer.Write(.Stratigrafia.Count)
                For Each s As Strato In .Stratigrafia
                    writer.Write(s.Spessore)
                    writer.Write(s.Em)
                    writer.Write(s.Pl_Star)
                    writer.Write(s.Gamma)
                    writer.Write(s.GammaSaturo)
                    writer.Write(s.Phi)
                    writer.Write(s.C)
                Next
            End With

            writer.Close()
        End Using
        stream.Close()

    End Sub

    ''' <summary>
    ''' Any failure here propagates to ApriFileClick, including a wrong version, a truncated file,
    ''' or a combo index outside the list. ApriFileClick then clears the form and shows the message.
    ''' </summary>
    Private Sub Apri()


        Dim stream = File.OpenRead(Me.ActiveDocument)
        Using reader = New BinaryReader(stream)
            Dim versione As Integer = reader.ReadInt32
            ' The version is checked before any other field is read.
            If versione <> 1 Then Throw New Exception(Traduzione.lr(171, "Versione file non supportata."))

            ' VB evaluates arguments left to right, so the reads consume bytes in the order Salva
            ' wrote them: type, D, S, B, L. The same holds for the Azioni and Strato constructors.
            Dim fondazione = New Fondazione(reader.ReadInt32, reader.ReadDouble, reader.ReadDouble, reader.ReadDouble, reader.ReadDouble)
            Dim azioni = New Azioni(reader.ReadInt32, reader.ReadDouble, reader.ReadDouble, reader.ReadDouble, reader.ReadDouble, reader.ReadDouble)

            Dim metodo As Metodi = reader.ReadInt32
            Dim catTerreno As CategorieTerreno = reader.ReadInt32
            Dim distFondPendio As Double = reader.ReadDouble
            Dim inclPendio As Double = reader.ReadDouble
            Dim inFalda As Boolean = reader.ReadBoolean

            Dim stratigrafia = New List(Of Strato)
            Dim nStrati As Integer = reader.ReadInt32
            ' A count of zero gives an empty profile, because the loop from 0 to -1 does not run.
            For i As Integer = 0 To nStrati - 1
                Dim s As New Strato(reader.ReadDouble, reader.ReadDouble, reader.ReadDouble, reader.ReadDouble, reader.ReadDouble, reader.ReadDouble, reader.ReadDouble)
                stratigrafia.Add(s)
            Next

            ' The controls are filled only after the whole file has been read. A truncated file
            ' throws EndOfStreamException before any control changes.
            Me.InitGui(fondazione, azioni, stratigrafia, distFondPendio, inclPendio, catTerreno, metodo, inFalda)

            reader.Close()
        End Using
        stream.Close()

    End Sub

    Private Sub TSMI_Apri_Click(sender As Object, e As EventArgs) Handles TSMI_Apri.Click
        ApriFileClick(False)
    End Sub

    ''' <summary>
    ''' With cartellaPrincipale True, the dialog opens in the folder of the running executable. The
    ''' form is cleared and the path set before Apri, because Apri takes its path from
    ''' ActiveDocument.
    ''' </summary>
    Private Sub ApriFileClick(Optional ByVal cartellaPrincipale As Boolean = False)
        Using openDialog = New OpenFileDialog
            openDialog.Filter = "NF P94-261 file|*" & fileExt
            If cartellaPrincipale Then
                openDialog.InitialDirectory = Path.GetDirectoryName(Assembly.GetExecutingAssembly().Location)
            End If
            If openDialog.ShowDialog = DialogResult.OK Then
                TSMI_Nuovi_Click(Nothing, EventArgs.Empty)
                Me.ActiveDocument = openDialog.FileName
                Try
                    Me.Apri()
                Catch ex As Exception
                    ' On failure the form and file name are cleared again, so no half-loaded data
                    ' stays tied to the path, and the user is told why.
                    TSMI_Nuovi_Click(Nothing, EventArgs.Empty)
                    MessageBox.Show(ex.Message, Traduzione.lr(194, "Errore"), MessageBoxButtons.OK, MessageBoxIcon.Error)
                End Try
            End If
        End Using
    End Sub

    Private Sub TSMI_ApriCartellaPrincipale_Click(sender As Object, e As EventArgs) Handles TSMI_ApriCartellaPrincipale.Click
        ApriFileClick(True)
    End Sub

#End Region

#Region "Relazione"

    ''' <summary>
    ''' Builds the report from the texts of the labels and boxes, not from Risultati. The report
    ''' therefore shows the current screen, including edits made after the last calculation. For
    ''' example, with the texts "Width", "B", "2.00" and "m", the template gives "Width (B) = 2.00
    ''' m".
    ''' </summary>
    Private Sub RelazioneToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles RelazioneToolStripMenuItem.Click

        Dim template As String = "{0} ({1}) = {2} {3}"
        Dim relazione As New StringBuilder

        'FONDAZIONE

        relazione.AppendLine(Me.Label1.Text.ToUpper)

        relazione.AppendLine(Me.Label2.Text & " = " & Me.CB_TipoFondazione.Text)


        relazione.AppendLine(String.Format(template, Me.Label3.Text, Me.Label4.Text, Me.TB_B.Text, Me.Label5.Text))
        relazione.AppendLine(String.Format(template, Me.Label8.Text, Me.Label7.Text, Me.TB_L.Text, Me.Label6.Text))
        relazione.AppendLine(String.Format(template, Me.Label11.Text, Me.Label10.Text, Me.TB_D.Text, Me.Label9.Text))
        relazione.AppendLine(String.Format(template, Me.Label14.Text, Me.Label13.Text, Me.TB_S.Text, Me.Label12.Text))

        'AZIONI

        relazione.AppendLine()
        relazione.AppendLine(Me.Label15.Text.ToUpper)

        relazione.AppendLine(Me.Label16.Text & " = " & Me.CB_TipoAzioni.Text)

        relazione.AppendLine(String.Format(template, Me.Label28.Text, Me.Label27.Text, Me.TB_Vd.Text, Me.L_um_vd.Text))
        relazione.AppendLine(String.Format(template, Me.Label25.Text, Me.Label24.Text, Me.TB_Hdb.Text, Me.L_um_hdb.Text))
        relazione.AppendLine(String.Format(template, Me.Label22.Text, Me.Label21.Text, Me.TB_Hdl.Text, Me.L_um_hdl.Text))
        relazione.AppendLine(String.Format(template, Me.Label19.Text, Me.Label18.Text, Me.TB_Mdb.Text, Me.Label17.Text))
        relazione.AppendLine(String.Format(template, Me.Label31.Text, Me.L_Mdl.Text, Me.TB_Mdl.Text, Me.Label29.Text))

        'ALTRI VALORI

        relazione.AppendLine()
        relazione.AppendLine(Me.Label32.Text.ToUpper)

        relazione.AppendLine(String.Format(template, Me.Label39.Text, Me.Label38.Text, Me.TB_DistFondPendio.Text, Me.Label37.Text))
        relazione.AppendLine(String.Format(template, Me.Label42.Text, Me.Label41.Text, Me.TB_InclPendio.Text, Me.Label40.Text))

        relazione.AppendLine(Me.Label43.Text & " = " & Me.CB_CategoriaTerreno.Text)
        relazione.AppendLine(Me.Label44.Text & " = " & Me.CB_Metodo.Text)
        ' The flood state is written as "[x]" when checked and "[ ]" when not.
        relazione.AppendLine(Me.Check_Falda.Text & " = " & String.Format("[{0}]", If(Me.Check_Falda.Checked, "x", " ")))

        'TABELLA STRATIGRAFIA

        relazione.AppendLine()
        relazione.AppendLine(Me.Label30.Text.ToUpper)

        ' Header cells are joined without a trailing separator. Data rows append the separator
        ' after every cell, the last one included.
        Dim separator As String = vbTab & " | " & vbTab

        For i As Integer = 0 To DataGridView1.Columns.Count - 1
            ' The line break in a header becomes a space, so a two-line header prints as "Spessore
            ' [m]".
            relazione.Append(Me.DataGridView1.Columns(i).HeaderText.Replace(Environment.NewLine, " "))
            If i <> Me.DataGridView1.Columns.Count - 1 Then relazione.Append(separator)
        Next
        relazione.AppendLine()

        For row As Integer = 0 To Me.DataGridView1.Rows.Count - 1
            For col As Integer = 0 To DataGridView1.Columns.Count - 1
                ' Convert.ToString turns an empty cell (Nothing) into an empty string, so blank
                ' cells still keep the columns aligned.
                relazione.Append(Convert.ToString(Me.DataGridView1.Rows(row).Cells(col).Value) & separator)
            Next
            relazione.AppendLine()
        Next

        'RISULTATI

        relazione.AppendLine()
        relazione.AppendLine()

        relazione.AppendLine(Me.Label36.Text.ToUpper)

        ' The two eccentricities share one line, joined with "; ", with a single unit.
        relazione.AppendLine(String.Format(template, Me.Label20.Text, Me.Label23.Text, Me.tb_eb.Text & "; " & Me.tb_el.Text, Me.Label69.Text))
        relazione.AppendLine(String.Format(template, Me.Label45.Text, Me.Label46.Text, Me.TB_hr.Text, Me.Label47.Text))
        relazione.AppendLine(String.Format(template, Me.Label48.Text, Me.Label49.Text, Me.tb_plE.Text, Me.Label50.Text))
        relazione.AppendLine(String.Format(template, Me.Label51.Text, Me.Label52.Text, Me.TB_De.Text, Me.Label53.Text))
        relazione.AppendLine(Me.Label26.Text & " = " & Me.TB_kpkc.Text)
        ' The inclination factors have no unit, so the unit slot is left empty.
        relazione.AppendLine(String.Format(template, Me.Label54.Text, Me.Label55.Text, Me.TB_ie.Text, ""))
        relazione.AppendLine(String.Format(template, Me.Label56.Text, Me.Label57.Text, Me.TB_iDelta.Text, ""))
        relazione.AppendLine(String.Format(template, Me.Label58.Text, Me.Label59.Text, Me.TB_IBeta.Text, ""))
        relazione.AppendLine(String.Format(template, Me.Label60.Text, Me.Label61.Text, Me.TB_QNet.Text, Me.Label62.Text))
        relazione.AppendLine(String.Format(template, Me.Label63.Text, Me.Label64.Text, Me.TB_R0.Text, Me.Label65.Text))
        relazione.AppendLine(String.Format(template, Me.Label66.Text, Me.Label67.Text, Me.TB_Rvd.Text, Me.Label70.Text))
        relazione.AppendLine(Me.Label68.Text & " = " & Me.TB_Verifica.Text)

        Using saveDialog = New SaveFileDialog
            saveDialog.Filter = "TXT file|*.txt"
            If saveDialog.ShowDialog = DialogResult.OK Then
                Try
                    ' An existing file is overwritten. Any IO error is shown with its message, and
                    ' no report is kept.
                    File.WriteAllText(saveDialog.FileName, relazione.ToString())
                Catch ex As Exception
                    MessageBox.Show(Traduzione.lr(190, "Qualcosa è andato storto durante il salvataggio del file.") & Environment.NewLine & Environment.NewLine & ex.Message, Traduzione.lr(194, "Errore"), MessageBoxButtons.OK, MessageBoxIcon.Error)
                End Try
            End If
        End Using

    End Sub

#End Region

#Region "Grid e menù contestuale"

    Private Sub AggiungiStratoToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles AggiungiStratoToolStripMenuItem.Click
        ' Because AllowUserToAddRows is False, this is the only way to add a layer. The new row's
        ' cells stay empty until edited.
        Me.DataGridView1.RowCount += 1
    End Sub

    Private Sub RimuoviLoStratoSelezionatoToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles RimuoviLoStratoSelezionatoToolStripMenuItem.Click
        ' Removes the row of the first selected cell. Nothing happens when no cell is selected.
        If Me.DataGridView1.SelectedCells.Count > 0 Then
            Me.DataGridView1.Rows.RemoveAt(Me.DataGridView1.SelectedCells(0).RowIndex)
        End If
    End Sub

    Private Sub DataGridView1_MouseUp(sender As Object, e As MouseEventArgs) Handles DataGridView1.MouseUp
        If e.Button = Windows.Forms.MouseButtons.Right Then
            ' MousePosition is in screen coordinates, the same coordinates Show(Point) expects, so
            ' the menu opens at the pointer.
            Me.ContextMenuStrip1.Show(MousePosition)
        End If
    End Sub

#End Region

#Region "Help"

    Private Sub DormeToToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles DormeToToolStripMenuItem.Click
        ' Process.Start with a web address hands it to the shell, which opens it in the default
        ' browser.
        System.Diagnostics.Process.Start("https://www.vendor.example/")
    End Sub

    Private Sub HelpToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles HelpToolStripMenuItem.Click
        ' The language code is lowercased into the path, so "FR" gives ".../fr". If the HEAD check
        ' fails, the English page opens instead. The check runs on the UI thread, so the form
        ' waits for the reply.
        Dim helpUrl As String = ("https://help.vendor.example/plugin/pql/" & Traduzione.CurrentLanguage).ToLower()
        If RemoteFileExists(helpUrl) Then
            System.Diagnostics.Process.Start(helpUrl)
        Else
            System.Diagnostics.Process.Start("https://help.vendor.example/plugin/pql/en/")
        End If
    End Sub
    ''' <summary>
    ''' GetResponse throws WebException for error statuses such as 404 and for network failures, so
    ''' those cases reach the Catch instead of the status comparison.
    ''' </summary>
    Private Function RemoteFileExists(url As String) As Boolean
        Try
            'Creating the HttpWebRequest
            Dim request As System.Net.HttpWebRequest = TryCast(System.Net.WebRequest.Create(url), System.Net.HttpWebRequest)
            'Setting the Request method HEAD
            request.Method = "HEAD"
            'Getting the Web Response.
            Dim response As System.Net.HttpWebResponse = TryCast(request.GetResponse(), System.Net.HttpWebResponse)
            'Returns TRUE if the Status code == 200
            response.Close()
            Return (response.StatusCode = System.Net.HttpStatusCode.OK)
        Catch
            'Any exception will return false.
            Return False
        End Try
    End Function

#End Region

End Class
