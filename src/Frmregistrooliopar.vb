''' <summary>
''' Edits a single-row settings record in the configurazione table. Each column is bound to the
''' control with the same name, compared case-insensitively, whether that control sits on the form,
''' inside a container, or one container deeper. Each time the form is activated, the row's values
''' are copied into the controls. Each time it is deactivated, the controls are copied back, the row
''' is created first if the table is empty, and the shared Parametri recordset is reopened. In both
''' directions, the ADO field type decides whether a value is handled as text, checkbox state,
''' number or date. F2 in the category boxes opens FrmListaGen with the existing values that begin
''' with the typed text.
''' </summary>
Public Class Frmregistrooliopar
    Dim Giavenuto As Boolean = False
    ''' <summary>
    ''' Table that the activate and deactivate handlers read and write as a whole and that the F2
    ''' lookups query; only its current first record is used, because neither handler moves past it.
    ''' </summary>
    Dim MyTabella As String = "configurazione"
    Dim Ric1ch As Boolean
    Dim Ric2ch As Boolean
    Dim Ric3ch As Boolean
    Private Sub FrmParametri_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        Dim Rs As New ADODB.Recordset, c As ADODB.Field
        Dim Ctrl As Control, ctrl2 As Control, Testo As String, MyTesto As String, a As CheckBox
        ' The whole table is opened as a static, optimistic recordset and the first record's
        ' fields are read; an empty table leaves the controls untouched because BOF is true.
        Rs.Open("select * from " & MyTabella, Conn, 3, 3)
        If Not Rs.BOF Then
            For Each c In Rs.Fields
                Testo = UCase(c.Name)
                ' Searches top-level controls, then their children, then grandchildren, so a
                ' control nested deeper is never filled; names are uppercased first, so a field
                ' Categoria fills a control named CATEGORIA.
                For Each Ctrl In Controls
                    MyTesto = UCase(Ctrl.Name)
                    If Testo = MyTesto Then
                        Ctrl2 = Ctrl
                        If c.Type = 1 Then
                            ' For field type 1 the text becomes 1 or 0, depending on whether
                            ' NullotoVuoto's result evaluates as True in IIf, instead of the raw
                            ' value.
                            Ctrl2.Text = IIf(NullotoVuoto(c.Value), 1, 0)
                        ElseIf c.Type = 11 Then
                            ' Type 11 is bound to a checkbox, so the matching control must be a
                            ' CheckBox or this assignment fails at run time.
                            a = Ctrl2
                            a.Checked = c.Value
                        Else
                            ' Other types are shown as text with trailing blanks removed, which
                            ' strips the padding of fixed-width character columns.
                            Ctrl2.Text = RTrim(NullotoVuoto(c.Value))
                        End If
                        ' Leaves only the scan of top-level controls; the nested searches below
                        ' exit just their own loop, so the outer scan goes on after a nested
                        ' match.
                        Exit For
                    End If
                    If Ctrl.HasChildren Then
                        For Each ctrl3 As Control In Ctrl.Controls
                            MyTesto = UCase(ctrl3.Name)
                            If Testo = MyTesto Then
                                Ctrl2 = ctrl3
                                If c.Type = 1 Then
                                    Ctrl2.Text = IIf(NullotoVuoto(c.Value), 1, 0)
                                Else
                                    If c.Type = 11 Then
                                        Dim b As CheckBox
                                        b = Ctrl2
                                        b.Checked = c.Value
                                    Else
                                        Ctrl2.Text = RTrim(NullotoVuoto(c.Value))
                                    End If
                                End If
                                Exit For

                            End If
                            If ctrl3.HasChildren Then
                                For Each ctrl4 As Control In ctrl3.Controls
                                    MyTesto = UCase(ctrl4.Name)
                                    If Testo = MyTesto Then
                                        Ctrl2 = ctrl4
                                        ' At this depth type 1 has no special case and falls
                                        ' through to the text branch.
                                        If c.Type = 11 Then
                                            Dim b As New CheckBox
                                            b = Ctrl2
                                            b.Checked = c.Value
                                        Else
                                            Ctrl2.Text = RTrim(NullotoVuoto(c.Value))
                                        End If
                                        Exit For
                                    End If
                                Next
                            End If
                        Next
                    End If
                Next
            Next
        End If
        Rs.Close()
    End Sub

    Private Sub FrmParametri_Deactivate(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Deactivate
        Dim Rs As New ADODB.Recordset, c As ADODB.Field
        Dim Ctrl As Control, ctrl2 As Control, Testo As String, MyTesto As String
        Rs.Open("select * from " & MyTabella, Conn, 3, 3)
        ' With no record, a blank one is added and saved and the table reopened, so the loop below
        ' always has a current record to fill.
        If Rs.BOF Then
            Rs.AddNew()
            Rs.Update()
            Rs.Close()
            Rs.Open("select * from " & MyTabella, Conn, 3, 3)
        End If
        With Rs
            For Each c In .Fields
                Testo = UCase(c.Name)
                ' The ID column is skipped by jumping to the label on the loop's Next, so its
                ' value is never overwritten from a control.
                If Testo = "ID" Then GoTo 6000
                For Each Ctrl In Controls
                    MyTesto = UCase(Ctrl.Name)
                    If Testo = MyTesto Then
                        Ctrl2 = Ctrl
                        ' Date columns (types 7 and 135) take the text only if IsDate accepts it;
                        ' anything else, including an empty box, stores Null instead of raising an
                        ' error on update.
                        If c.Type = 7 Or c.Type = 135 Then
                            If IsDate(Ctrl2.Text) Then
                                c.Value = Ctrl2.Text
                            Else
                                c.Value = DBNull.Value
                            End If
                        ElseIf c.Type = 6 Or c.Type = 5 Or c.Type = 4 Or c.Type = 3 Then
                            ' Numeric columns are stored through CdblX rather than as the raw
                            ' text.
                            c.Value = CdblX(Ctrl2.Text)
                        ElseIf c.Type = 11 Then
                            Dim b As CheckBox
                            b = Ctrl2
                            c.Value = b.Checked
                        Else
                            ' Remaining columns get the control's Text as it is, without the
                            ' trimming applied when loading.
                            c.Value = Ctrl2.Text
                        End If
                        Exit For
                    End If
                    If Ctrl.HasChildren Then
                        For Each ctrl3 As Control In Ctrl.Controls
                            MyTesto = UCase(ctrl3.Name)
                            If Testo = MyTesto Then
                                Ctrl2 = ctrl3
                                If c.Type = 7 Or c.Type = 135 Then
                                    If IsDate(Ctrl2.Text) Then
                                        c.Value = Ctrl2.Text
                                    Else
                                        c.Value = DBNull.Value
                                    End If
                                ElseIf c.Type = 6 Or c.Type = 5 Or c.Type = 4 Or c.Type = 3 Then
                                    c.Value = CdblX(Ctrl2.Text)
                                ElseIf c.Type = 11 Then
                                    Dim b As CheckBox
                                    b = Ctrl2
                                    c.Value = b.Checked
                                Else
                                    c.Value = Ctrl2.Text
                                End If
                                Exit For

                            End If
                            If ctrl3.HasChildren Then
                                For Each ctrl4 As Control In ctrl3.Controls
                                    MyTesto = UCase(ctrl4.Name)
                                    If Testo = MyTesto Then
                                        Ctrl2 = ctrl4
                                        If c.Type = 7 Or c.Type = 135 Then
                                            If IsDate(Ctrl2.Text) Then
                                                c.Value = Ctrl2.Text
                                            Else
                                                c.Value = DBNull.Value
                                            End If
                                        ElseIf c.Type = 6 Or c.Type = 5 Or c.Type = 4 Or c.Type = 3 Or c.Type = 2 Then
                                            c.Value = CdblX(Ctrl2.Text)
                                        ElseIf c.Type = 11 Then
                                            Dim b As New CheckBox
                                            b = Ctrl2
                                            c.Value = b.Checked
                                        Else
                                            c.Value = Ctrl2.Text
                                        End If
                                        Exit For
                                    End If
                                Next
                            End If
                        Next
                    End If
                Next
6000:       Next
        End With
        ' One Update writes every bound field of the single record, on each deactivation, whether
        ' or not anything was edited.
        Rs.Update()
        Rs.Close()
        Rs = Nothing
        ' Parametri si riapre perché CUAA e id stabilimento arrivino alle righe SIAN seguenti.
        Parametri.Close()
        Parametri.Open("select * from " & MyTabella, Conn, 3, 3)

    End Sub
    Private Sub FrmArticolo_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then Me.Close()
    End Sub
   
    Public Sub New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
    End Sub

    Private Sub FrmClienti_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Giavenuto = False
    End Sub

    ''' <summary>
    ''' F2 lookup for the categoria box: lists, sorted, the distinct values already stored in that
    ''' column that start with the typed text, after saving the active control in ActControl.
    ''' </summary>
    Private Sub categoria_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        Dim Rs As ADODB.Recordset, a As String, i As Short, Tabella As String
        If e.KeyCode = Keys.F2 Then
            ActControl = Me.ActiveControl
            Rs = New ADODB.Recordset
            a = "categoria"
            Tabella = MyTabella
            ' Single quotes are doubled for the LIKE pattern, so typing l'a gives like 'l''a%'; an
            ' empty box gives like '%' and matches every non-null value.
            Rs.Open("select distinct " & a & " from " & Tabella & " where " & a & " like '" & Replace(ActControl.Text, "'", "''") & "%' order by " & a, Conn, 3, 3)
            FrmListaGen.Text = "Elenco voci"
            FrmListaGen.Lista.ColumnCount = 1
            ' The grid is pre-sized to 10000 rows so cells can be written by index, then cut to
            ' the real count below.
            FrmListaGen.Lista.RowCount = 10000
            FrmListaGen.Lista.Columns(0).HeaderText = "Categoria"
            FrmListaGen.Lista.Columns(0).Width = FrmListaGen.Lista.Width
            FrmListaGen.Lista.Columns(0).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
            i = -1
            Do While Not Rs.EOF
                i = i + 1
                FrmListaGen.Lista(0, i).Value = Rs.Fields(a).Value
                Rs.MoveNext()
            Loop
            Rs.Close()
            ' i starts at -1, so three rows leave i = 2 and RowCount 3; with no matches the list
            ' is not shown at all.
            If i > -1 Then
                FrmListaGen.Lista.RowCount = i + 1
                FrmListaGen.Show()
            End If
        End If
    End Sub

    Private Sub categoria_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs)

    End Sub

    ''' <summary>
    ''' Same lookup as categoria_KeyDown but on the categoria1 column; the grid header still reads
    ''' Categoria.
    ''' </summary>
    Private Sub categoria1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        Dim Rs As ADODB.Recordset, a As String, i As Short, Tabella As String
        If e.KeyCode = Keys.F2 Then
            ActControl = Me.ActiveControl
            Rs = New ADODB.Recordset
            a = "categoria1"
            Tabella = MyTabella
            Rs.Open("select distinct " & a & " from " & Tabella & " where " & a & " like '" & Replace(ActControl.Text, "'", "''") & "%' order by " & a, Conn, 3, 3)
            FrmListaGen.Text = "Elenco voci"
            FrmListaGen.Lista.ColumnCount = 1
            FrmListaGen.Lista.RowCount = 10000
            FrmListaGen.Lista.Columns(0).HeaderText = "Categoria"
            FrmListaGen.Lista.Columns(0).Width = FrmListaGen.Lista.Width
            FrmListaGen.Lista.Columns(0).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
            i = -1
            Do While Not Rs.EOF
                i = i + 1
                FrmListaGen.Lista(0, i).Value = Rs.Fields(a).Value
                Rs.MoveNext()
            Loop
            Rs.Close()
            If i > -1 Then
                FrmListaGen.Lista.RowCount = i + 1
                FrmListaGen.Show()
            End If
        End If

    End Sub

    Private Sub categoria1_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs)

    End Sub


End Class
