Imports System.IO

''' <summary>
''' One test a job of the window, through Form_Normativa as Module_Main and the menus join it.
''' </summary>
Public Class FormJobsTests

    <Fact>
    Sub Main_opens_the_window_in_French()
        Dim testi As String() = Nothing
        ' Main shows the window modally: a timer of its message loop reads the texts and closes it.
        Using timer As New Timer With {.Interval = 300}
            ' The handler runs on the message loop that Main's modal window keeps, so it can reach
            ' the window while Main is still blocked showing it.
            AddHandler timer.Tick, Sub()
                                       ' Stopping first makes the handler run once, even if
                                       ' closing the window takes longer than the 300 ms interval.
                                       timer.Stop()
                                       ' Picking the modal instance skips any other open
                                       ' Form_Normativa and takes the window that Main showed.
                                       Dim form = Application.OpenForms.OfType(Of Form_Normativa)().First(Function(f) f.Modal)
                                       ' The texts are copied before Close because testi is
                                       ' checked only after Main returns, when the window is
                                       ' closed.
                                       testi = {form.Label1.Text, form.B_Calcola.Text, form.CB_TipoFondazione.Items(0), form.DataGridView1.Columns(0).HeaderText}
                                       form.Close()
                                   End Sub
            timer.Start()
            ' Main returns only after the handler closes the window, so the timer has to be
            ' started before this call.
            Module_Main.Main()
        End Using
        ' The grid header joins caption and unit with Environment.NewLine, so the unit sits on a
        ' second line.
        Assert.Equal({"Fondation", "Calculer", "Filante", "Épaisseur" & Environment.NewLine & "[m]"}, testi)
        ' B = 1, eB = 250/500 = 0.5: 1 − 2eB/B = 0 is below 1/15.
        Dim calcolo = Dati.Calcolo(Nastro(), New Azioni(TipoAzioni.Transitoria, 500, 0, 250))
        ' After Main returns, the calculation's message comes out in French, so the language Main
        ' chose stays in Traduzione for code that runs later.
        Assert.Equal("Les inégalités ELU/ELS ne sont pas vérifiées.", Assert.ThrowsAny(Of Exception)(Sub() calcolo.Calcola()).Message)
    End Sub

    <Fact>
    Sub A_language_with_no_file_shows_the_Italian_texts()
        ' The language is passed as lower-case "it", and CurrentLanguage reads back as "IT".
        Using form As New Form_Normativa("it")
            Assert.Equal("IT", Traduzione.CurrentLanguage)
            Assert.Equal({"Fondazione", "Calcola", "Nastriforme"}, {form.Label1.Text, form.B_Calcola.Text, form.CB_TipoFondazione.Items(0)})
        End Using
    End Sub

    <Fact>
    Sub The_caller_s_data_fill_the_window()
        Using form As New Form_Normativa("IT", New Fondazione(TipoFondazione.Rettangolare, 1.5, 0.5, 2, 4), New Azioni(TipoAzioni.Caratteristica, 800, 10, 20, 5, 30),
                                         Strati(), 3, 10, CategorieTerreno.Gessi, Metodi.Penetrometrico, True)
            Dim caselle = {form.TB_B, form.TB_L, form.TB_D, form.TB_S, form.TB_Vd, form.TB_Hdb, form.TB_Mdb, form.TB_Hdl, form.TB_Mdl, form.TB_DistFondPendio, form.TB_InclPendio}
            ' Fondazione takes D, S, B, L after the type, and Azioni takes Vd, Hdb, Mdb, Hdl, Mdl.
            ' The boxes are read through ValR, so a decimal comma in the shown text still parses.
            Assert.Equal({2.0, 4, 1.5, 0.5, 800, 10, 20, 5, 30, 3, 10}, caselle.Select(Function(t) Utility.ValR(t.Text)))
            ' Rettangolare, Caratteristica and Penetrometrico each land on index 1, and Gessi on
            ' index 2.
            Assert.Equal({1, 1, 1, 2}, {form.CB_TipoFondazione.SelectedIndex, form.CB_TipoAzioni.SelectedIndex, form.CB_Metodo.SelectedIndex, form.CB_CategoriaTerreno.SelectedIndex})
            Assert.True(form.Check_Falda.Checked)
            Assert.Equal(2, form.DataGridView1.Rows.Count)
            ' Row 1 holds the second Strato with its seven values in constructor order, one per
            ' column.
            Assert.Equal({6.0, 20, 2, 19, 21, 30, 0}, Enumerable.Range(0, 7).Select(Function(c) CDbl(form.DataGridView1(c, 1).Value)))
        End Using
    End Sub

    <Fact>
    Sub Calcola_shows_the_bearing_check()
        ' Strip B = 1, D = 1, Vd = 500 centred: Hr = 1.5B, so the band from 1 to 2.5 m holds 1 m of
        ' Pl 1 and 0.5 m of Pl 2.
        Using form = Maschera("IT", Nastro(), New Azioni(TipoAzioni.Transitoria, 500, 0, 0))
            ' Button.PerformClick raises Click only when the button can be selected, so the window
            ' is shown first.
            form.Show()
            form.B_Calcola.PerformClick()
            With form.Risultati
                ' Centred loads give eB = eL = 0. With no inclination and no slope every reduction
                ' factor is 1, and Hr = 1.5B = 1.5 for B = 1.
                Assert.Equal({0.0, 0, 1.5, 1, 1, 1}, {.eB, .eL, .hr, .iE, .iDelta, .iBeta})
                Assert.Equal(1.259921, .plEqcE, 6) ' (1^1 · 2^0.5)^(1/1.5) = 2^(1/3)
                Assert.Equal(0.793701, .de, 6)     ' Pl 1 over the metre above D, over plE
                Assert.Equal(1.270234, .kpKc, 6)   ' 1 + (0.3 + 0.05 De)(1 − e^(−2 De))
                Assert.Equal(1.600395, .qNet, 6)   ' kp · plE
                Assert.Equal(18, .r0, 6)           ' 1 m of γ 18 over 1 m²
                Assert.Equal(0.952616, .rvd, 6)    ' qNet / (1.4 · 1.2)
            End With
            ' The boxes show values rounded to two decimals, for example 1.259921 as 1.26 and
            ' 0.952616 as 0.95.
            Assert.Equal({1.5, 1.26, 0.79, 1.27, 1.6, 18, 0.95}, {form.TB_hr, form.tb_plE, form.TB_De, form.TB_kpkc, form.TB_QNet, form.TB_R0, form.TB_Rvd}.Select(Function(t) Utility.ValR(t.Text)))
            ' 500 ≤ 952.6 + 18
            Assert.Equal("Verificata", form.TB_Verifica.Text)
        End Using
    End Sub

    <Fact>
    Sub Calcola_reports_why_it_cannot_calculate()
        Dim centrata = New Azioni(TipoAzioni.Transitoria, 500, 0, 0)
        ' The second layer has thickness 0, which is rejected before any depth check.
        Using form = Maschera("IT", Nastro(), centrata, New List(Of Strato) From {New Strato(2, 10, 1, 18, 20, 30, 0), New Strato(0, 20, 2, 19, 21, 30, 0)})
            Assert.Equal("Lo spessore degli strati deve essere un numero positivo.", Errore(form))
        End Using
        ' D + Hr = 2.5 m, below the 2 m of layers.
        Using form = Maschera("IT", Nastro(), centrata, New List(Of Strato) From {New Strato(2, 10, 1, 18, 20, 30, 0)})
            ' The expected text is built with String.Format, so 2.5 appears with the current
            ' culture's decimal separator, just as the window's message would.
            Assert.Equal(String.Format("La stratigrafia deve essere definita almeno fino alla profondità {0} m", 2.5), Errore(form))
        End Using
        Using form = Maschera("IT", Nastro(), New Azioni(TipoAzioni.Transitoria, 500, 0, 250))
            ' eB = 250/500 = 0.5 with B = 1 gives 1 − 2eB/B = 0, below the 1/15 that a transient
            ' action needs.
            Assert.Equal("Le disuguaglianze ELU/ELS non sono verificate.", Errore(form))
        End Using
        ' A frictional layer needs a slope under 45°.
        Using form = Maschera("IT", Nastro(), centrata, dist:=2, incl:=50)
            Assert.Equal("I dati non sono ammissibili per il calcolo del coefficiente di riduzione della portanza legato alla prossimità del pendio.", Errore(form))
        End Using
        ' eB = 0.7B and eL = 0.7L: the product (−0.4)² passes, Hr = 3B − 6eB = −1.2, so 4 m of layers
        ' reach D + Hr = 3.8 m but not the base at 5 m.
        Using form = Maschera("IT", New Fondazione(TipoFondazione.Rettangolare, 5, 0, 1, 1), New Azioni(TipoAzioni.Transitoria, 500, 0, 350, 0, 350),
                              New List(Of Strato) From {New Strato(2, 10, 1, 18, 20, 30, 0), New Strato(2, 20, 2, 19, 21, 30, 0)})
            Assert.Equal("Nessuno strato con profondità >= alla profondità del piano di posa.", Errore(form))
        End Using
    End Sub

    <Fact>
    Sub Foundation_type_and_method_switch_units_and_captions()
        Using form As New Form_Normativa("IT")
            ' Index 2 is the circle, whose forces are totals in kN, not per metre of strip.
            form.CB_TipoFondazione.SelectedIndex = 2
            Assert.Equal({"kN", "kN", "kN"}, {form.L_um_vd.Text, form.L_um_hdb.Text, form.L_um_hdl.Text})
            form.CB_TipoFondazione.SelectedIndex = 0
            Assert.Equal({"kN/ml", "kN/ml", "kN/ml"}, {form.L_um_vd.Text, form.L_um_hdb.Text, form.L_um_hdl.Text})
            ' Index 1 switches to the penetrometer, and the captions and the third grid column
            ' change from limit pressure to tip resistance.
            form.CB_Metodo.SelectedIndex = 1
            Assert.Equal({"Resistenza di punta equivalente", "qcE", "Resistenza di punta" & Environment.NewLine & "[MPa]"},
                         {form.Label48.Text, form.Label49.Text, form.DataGridView1.Columns(2).HeaderText})
            form.CB_Metodo.SelectedIndex = 0
            Assert.Equal({"Pressione limite netta equivalente", "plE", "Pressione limite netta" & Environment.NewLine & "[MPa]"},
                         {form.Label48.Text, form.Label49.Text, form.DataGridView1.Columns(2).HeaderText})
        End Using
    End Sub

    <Fact>
    Sub The_context_menu_adds_and_removes_layers()
        Using form = Maschera("IT", Nastro(), New Azioni(TipoAzioni.Transitoria, 500, 0, 0))
            form.Show()
            ' The menu item adds one empty row to the two layers.
            form.AggiungiStratoToolStripMenuItem.PerformClick()
            Assert.Equal(3, form.DataGridView1.Rows.Count)
            ' The current cell is in row 1, the second layer, not in the row just added.
            form.DataGridView1.CurrentCell = form.DataGridView1(3, 1)
            form.RimuoviLoStratoSelezionatoToolStripMenuItem.PerformClick()
            Assert.Equal(2, form.DataGridView1.Rows.Count)
            Assert.Equal(2.0, form.DataGridView1(0, 0).Value)
            ' The empty added row has moved up to index 1, so it was the selected second layer
            ' that was removed.
            Assert.Null(form.DataGridView1(0, 1).Value)
        End Using
    End Sub

    <Fact>
    Sub New_clears_the_window()
        Using form = Maschera("IT", Nastro(), New Azioni(TipoAzioni.Transitoria, 500, 0, 0))
            form.Show()
            form.B_Calcola.PerformClick()
            ' A document name is set so that New can be seen to clear it from the title.
            form.ActiveDocument = "a.pql"
            form.CB_TipoFondazione.SelectedIndex = 2
            form.Check_Falda.Checked = True
            form.TSMI_Nuovi.PerformClick()
            Assert.Equal("PQL", form.Text)
            Assert.False(form.TSMI_Salva.Enabled)
            ' The four texts are joined, so the empty result holds only if every one of them is
            ' empty.
            Assert.Equal("", form.TB_B.Text & form.TB_Vd.Text & form.TB_QNet.Text & form.TB_Verifica.Text)
            Assert.Equal(0, form.DataGridView1.Rows.Count)
            ' After New, the unit label is back to the strip's kN/ml because the foundation type
            ' returns to index 0.
            Assert.Equal({0, 0, "kN/ml"}, {form.CB_TipoFondazione.SelectedIndex, form.CB_Metodo.SelectedIndex, form.L_um_vd.Text})
            Assert.False(form.Check_Falda.Checked)
        End Using
    End Sub

    <Fact>
    Sub Save_writes_a_pql_that_Open_reads_back()
        Dim percorso = Path.Combine(Path.GetTempPath(), "SolverPQL.Tests.pql")
        Using form As New Form_Normativa("IT", New Fondazione(TipoFondazione.Rettangolare, 1.5, 0.5, 2, 4), New Azioni(TipoAzioni.Caratteristica, 800, 10, 20, 5, 30),
                                         Strati(), 3, 10, CategorieTerreno.Gessi, Metodi.Penetrometrico, True),
              letta As New Form_Normativa("IT")
            form.Show()
            form.ActiveDocument = percorso
            ' Setting ActiveDocument puts its path in the title after "PQL | ".
            Assert.Equal("PQL | " & percorso, form.Text)
            ' Salva writes to the path in ActiveDocument without opening a dialog.
            form.TSMI_Salva.PerformClick()
            ' File > Apri: the dialog's file becomes ActiveDocument, then Apri reads it.
            letta.ActiveDocument = percorso
            Chiama(letta, "Apri")
            For Each c As Control In form.Controls
                ' Controls(c.Name) looks a control up by name among the window's direct children,
                ' so both windows must place these controls at the same level.
                If TypeOf c Is TextBox OrElse TypeOf c Is ComboBox Then Assert.Equal(c.Text, letta.Controls(c.Name).Text)
            Next
            ' B is stored as 2 and shown with two decimals. The comma is replaced so the check
            ' holds under either decimal separator.
            Assert.Equal("2.00", letta.TB_B.Text.Replace(",", "."))
            Assert.True(letta.Check_Falda.Checked)
            ' i Mod 7 walks the seven columns and i \ 7 the rows, so both layers are compared in
            ' order.
            Assert.Equal({2.0, 10, 1, 18, 20, 30, 0, 6, 20, 2, 19, 21, 30, 0}, Enumerable.Range(0, 14).Select(Function(i) CDbl(letta.DataGridView1(i Mod 7, i \ 7).Value)))
        End Using
        File.Delete(percorso)
    End Sub

    <Fact>
    Sub Open_refuses_a_file_of_another_version_or_cut_short()
        Dim percorso = Path.Combine(Path.GetTempPath(), "SolverPQL.Tests.bad.pql")
        Using form As New Form_Normativa("IT")
            form.ActiveDocument = percorso
            ' BitConverter.GetBytes(2) gives the four bytes of an Int32 with value 2, which Apri
            ' reads as the version.
            File.WriteAllBytes(percorso, BitConverter.GetBytes(2))
            Assert.Equal("Versione file non supportata.", Assert.ThrowsAny(Of Exception)(Sub() Chiama(form, "Apri")).Message)
            ' Version 1 and the foundation type, then nothing.
            File.WriteAllBytes(percorso, BitConverter.GetBytes(1).Concat(BitConverter.GetBytes(1)).ToArray())
            ' The read runs past the end of the file after the foundation type, which surfaces as
            ' EndOfStreamException.
            Assert.Throws(Of EndOfStreamException)(Sub() Chiama(form, "Apri"))
            ' B is still empty and the type still at index 0, so the failed read left the window's
            ' fields as they were.
            Assert.Equal({"", "0"}, {form.TB_B.Text, form.CB_TipoFondazione.SelectedIndex.ToString()})
        End Using
        File.Delete(percorso)
    End Sub

    <Fact>
    Sub The_version_item_shows_the_assembly_version()
        Using form As New Form_Normativa("IT")
            form.Show()
            ' The version item is filled in when the window is shown, from the assembly holding
            ' Form_Normativa.
            Assert.Equal(GetType(Form_Normativa).Assembly.GetName().Version.ToString(), form.VersToolStripMenuItem.Text)
        End Using
    End Sub

    <Fact>
    Sub Annulla_closes_the_window()
        Dim form As New Form_Normativa("IT")
        form.Show()
        ' Annulla closes a window shown modelessly, and WinForms disposes such a window on Close.
        form.B_Annulla.PerformClick()
        Assert.True(form.IsDisposed)
    End Sub

End Class
