' Edits the first row of the configurazione table by pairing each column with the control whose
' Name matches it, ignoring case, and searching the form, its direct children and their children.
' On the first activation after Load, each field's value is copied into its control. On every
' close, each control's text or check state is converted by ADO field type, written back, and
' committed with one Update, after which the shared Parametri recordset is reopened. F2 on the
' campagna box fills FrmListaGen's grid with distinct values and shows it, after recording the
' focused control in ActControl.
Imports ADODB
Public Class FrmParametri
    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' Guard flag that limits loading to one pass: Activated sets it True, and Load clears it so a
    ''' fresh load reads the table again.
    ''' </summary>
    Dim Giavenuto As Boolean = False
    ''' <summary>
    ''' Table name shared by the load, the save and both categoria lookups, so renaming it here
    ''' moves all of them together.
    ''' </summary>
    Dim MyTabella As String = "configurazione"
    Dim Ric1ch As Boolean
    Dim Ric2ch As Boolean
    Dim Ric3ch As Boolean
    ''' <summary>
    ''' This runs on every activation, but values are loaded from the table only on the first one
    ''' after Load, so unsaved edits in the controls are kept when the window regains focus.
    ''' </summary>
    Private Sub FrmParametri_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        Dim Miotesto, Nomecampo, Mydescrizione As String
        Dim MyRs As New Recordset
        Dim MyField As Field
        Dim MyControl As Control
        Dim aa As Control
        Dim myckecklist As CheckBox
        Dim myckeck As CheckBox
        Dim myspin As Control
        ' Leaves at once on any activation after the first, so values the user typed are not
        ' overwritten by stored ones.
        If Giavenuto Then Exit Sub
        Giavenuto = True
        Miotesto = "select * from " & MyTabella
        ' Cursor type 3 and lock type 3 are the ADO static cursor and optimistic locking; the same
        ' pair is used for every query in this form.
        MyRs.Open(Miotesto, Conn, 3, 3)
        ' On an empty table nothing is loaded and the controls keep their designer values; the
        ' closing handler then inserts the row.
        If MyRs.BOF = False Then
            ' Only the current record, which is the first row after Open, is read; any further
            ' rows are ignored.
            For Each MyField In MyRs.Fields '(ho aperto un recordset di cascada in quanto 
                Nomecampo = UCase(MyField.Name) 'devono essere editabili
                ' Both names are upper-cased before comparing, so a column "Campagna" fills a
                ' control named "campagna".
                For Each MyControl In Me.Controls
                    Mydescrizione = UCase(MyControl.Name)
                    If Nomecampo = Mydescrizione Then
                        aa = MyControl
                        ' Fields with type code 1 are shown as the digit 1 or 0, chosen by IIf on
                        ' the value returned by NullotoVuoto, rather than as their raw value.
                        If MyField.Type = 1 Then
                            aa.Text = IIf(NullotoVuoto(MyField.Value), 1, 0)
                        ElseIf MyField.Type = 11 Then
                            myckeck = aa
                            myckeck.Checked = MyField.Value
                        Else
                            ' RTrim drops padding, so a fixed-width value "abc   " is shown as
                            ' "abc".
                            aa.Text = RTrim(NullotoVuoto(MyField.Value))
                        End If
                        Exit For
                    Else
                        ' Second level of the search, which covers containers placed on the form;
                        ' for example, a tab control's pages are searched here.
                        If MyControl.HasChildren Then
                            For Each myspin In MyControl.Controls
                                Mydescrizione = UCase(myspin.Name)
                                If Nomecampo = Mydescrizione Then
                                    aa = myspin
                                    If MyField.Type = 1 Then
                                        aa.Text = IIf(NullotoVuoto(MyField.Value), 1, 0)
                                    ElseIf MyField.Type = 11 Then
                                        myckeck = aa
                                        myckeck.Checked = MyField.Value
                                    Else
                                        aa.Text = RTrim(NullotoVuoto(MyField.Value))
                                    End If
                                    Exit For
                                Else
                                    If myspin.HasChildren Then
                                        ' Third and deepest level, for example a TextBox on a
                                        ' TabPage inside a TabControl; controls nested any deeper
                                        ' are never matched. This level has no type-1 branch, so
                                        ' such columns take the plain-text path.
                                        For Each aa In myspin.Controls
                                            Mydescrizione = UCase(aa.Name)
                                            If Nomecampo = Mydescrizione Then
                                                aa = aa
                                                If MyField.Type = 11 Then
                                                    myckeck = New CheckBox
                                                    myckeck = aa
                                                    myckeck.Checked = MyField.Value
                                                Else
                                                    aa.Text = RTrim(NullotoVuoto(MyField.Value))
                                                End If
                                                Exit For
                                            End If
                                        Next
                                    End If
                                End If
                            Next
                        End If
                    End If
                Next
            Next
        End If
        MyRs.Close()
    End Sub
    ''' <summary>
    ''' Runs on every close, including Escape and Button1, so closing the form always saves, and no
    ''' path cancels the close or skips the write.
    ''' </summary>
    Private Sub FrmParametri_FormClosing(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.FormClosing
        Dim Miotesto, Nomecampo, Mydescrizione As String
        Dim MyRs As New Recordset
        Dim MyField As Field
        Dim MyControl As Control
        Dim a As Control
        Dim aa As CheckBox
        Dim MyControlS As Control

        Miotesto = "select * from " & MyTabella
        MyRs.Open(Miotesto, Conn, 3, 3)
        ' With no row present, a blank row is inserted and the query is reopened, so the loop
        ' below assigns into a real record instead of hitting BOF.
        If MyRs.BOF = True Then
            MyRs.AddNew()
            MyRs.Update()
            MyRs.Close()
            MyRs.Open(Miotesto, Conn, 3, 3)
        End If
        With MyRs
            For Each MyField In .Fields '(ho aperto un recordset di cascada in quanto 
                Nomecampo = UCase(MyField.Name) 'devono essere editabili
                ' The ID column is never written from a control.
                If Nomecampo = "ID" Then
                Else
                    For Each MyControl In Me.Controls
                        Mydescrizione = UCase(MyControl.Name)
                        If Nomecampo = Mydescrizione Then

                            ' Types 7 and 135 are ADO date and timestamp; text that IsDate
                            ' rejects, such as an empty box, is stored as NULL instead of raising
                            ' a conversion error.
                            If MyField.Type = 7 Or MyField.Type = 135 Then
                                If IsDate(MyControl.Text) Then
                                    MyField.Value = MyControl.Text
                                Else
                                    MyField.Value = DBNull.Value
                                End If
                            ElseIf MyField.Type = 6 Or MyField.Type = 5 Or MyField.Type = 4 Or MyField.Type = 3 Then
                                MyField.Value = CdblX(MyControl.Text)
                            ElseIf MyField.Type = 11 Then
                                aa = MyControl
                                MyField.Value = aa.Checked
                            Else
                                ' Any other type, including text columns, receives the control's
                                ' Text unchanged.
                                MyField.Value = MyControl.Text
                            End If
                            Exit For
                        Else
                            If MyControl.HasChildren Then
                                For Each a In MyControl.Controls
                                    Mydescrizione = UCase(a.Name)
                                    If Nomecampo = Mydescrizione Then
                                        If MyField.Type = 7 Or MyField.Type = 135 Then
                                            If IsDate(a.Text) Then
                                                MyField.Value = a.Text
                                            Else
                                                MyField.Value = DBNull.Value
                                            End If
                                        ElseIf MyField.Type = 6 Or MyField.Type = 5 Or MyField.Type = 4 Or MyField.Type = 3 Then
                                            MyField.Value = CdblX(a.Text)
                                        ElseIf MyField.Type = 11 Then
                                            aa = a
                                            MyField.Value = aa.Checked
                                        Else
                                            MyField.Value = a.Text
                                        End If
                                        Exit For
                                    Else
                                        If a.HasChildren Then
                                            For Each MyControlS In a.Controls
                                                Mydescrizione = UCase(MyControlS.Name)
                                                If Nomecampo = Mydescrizione Then
                                                    If MyField.Type = 7 Or MyField.Type = 135 Then
                                                        If IsDate(MyControlS.Text) Then
                                                            MyField.Value = MyControlS.Text
                                                        Else
                                                            MyField.Value = DBNull.Value
                                                        End If
                                                    ElseIf MyField.Type = 6 Or MyField.Type = 5 Or MyField.Type = 4 Or MyField.Type = 3 Or MyField.Type = 2 Then
                                                        MyField.Value = CdblX(MyControlS.Text)
                                                    ElseIf MyField.Type = 11 Then
                                                        Dim Checkkk As New CheckBox
                                                        Checkkk = MyControlS
                                                        MyField.Value = Checkkk.Checked
                                                    Else
                                                        MyField.Value = MyControlS.Text
                                                    End If
                                                    Exit For
                                                End If
                                            Next
                                        End If
                                    End If
                                Next
                            End If
                        End If
                    Next
                End If
            Next
            ' All columns are committed in one Update, so an error raised during the assignments
            ' leaves the row unchanged.
            .Update()
            .Close()
        End With
        ' Reopens Parametri on the same query so later reads of it see the values just saved.
        Parametri.Close()
        Parametri.Open("select * from " & MyTabella, Conn, 3, 3)
    End Sub

    ''' <summary>
    ''' Escape closes the form, which runs the save in FormClosing.
    ''' </summary>
    Private Sub FrmArticolo_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then
            Me.Close()
        End If
    End Sub

    Private Sub FrmClienti_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Giavenuto = False
    End Sub

    ''' <summary>
    ''' F2 lists the distinct categoria values that start with the typed text. Single quotes are
    ''' doubled so they stay inside the SQL literal; typing O'l gives like 'O''l%'.
    ''' </summary>
    Private Sub categoria_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        Dim Campo As String
        Dim Tabella As String
        Dim Mysql As String
        Dim Mydatasetp As Recordset
        Dim myindice As Short
        If e.KeyCode = Keys.F2 Then
            ActControl = ActiveControl
            Mydatasetp = New Recordset
            Campo = "categoria"
            Tabella = MyTabella
            Mysql = "select distinct " & Campo & " from " & Tabella & " where " & Campo & " like '" & Replace(ActControl.Text, "'", "''") & "%' order by " & Campo
            Mydatasetp.Open(Mysql, Conn, 3, 3)
            FrmListaGen.Text = "Elenco voci"
            FrmListaGen.Lista.ColumnCount = 1
            ' The grid is pre-sized to 10000 rows so rows can be filled by index, then cut to the
            ' real count; three values fill indices 0 to 2 and set RowCount to 3.
            FrmListaGen.Lista.RowCount = 10000
            FrmListaGen.Lista.Columns.Item(0).HeaderText = "Categoria"
            FrmListaGen.Lista.Columns.Item(0).Width = FrmListaGen.Lista.Width
            FrmListaGen.Lista.Columns.Item(0).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
            myindice = -1
            Do While Mydatasetp.EOF = False
                myindice = myindice + 1
                FrmListaGen.Lista.Item(0, myindice).Value = Mydatasetp.Fields.Item(Campo).Value
                Mydatasetp.MoveNext()
            Loop
            ' When the query returns nothing, myindice stays -1 and the list is not shown.
            If myindice > -1 Then
                FrmListaGen.Lista.RowCount = myindice + 1
                FrmListaGen.Show()
            End If
        End If
    End Sub


    Private Sub categoria_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    ''' <summary>
    ''' Same lookup as categoria_KeyDown, but on the categoria1 column; the header still reads
    ''' Categoria.
    ''' </summary>
    Private Sub categoria1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        Dim Campo As String
        Dim Tabella As String
        Dim Mysql As String
        Dim Mydatasetp As Recordset
        Dim myindice As Short
        If e.KeyCode = Keys.F2 Then
            ActControl = ActiveControl
            Mydatasetp = New Recordset
            Campo = "categoria1"
            Tabella = MyTabella
            Mysql = "select distinct " & Campo & " from " & Tabella & " where " & Campo & " like '" & Replace(ActControl.Text, "'", "''") & "%' order by " & Campo
            Mydatasetp.Open(Mysql, Conn, 3, 3)
            FrmListaGen.Text = "Elenco voci"
            FrmListaGen.Lista.ColumnCount = 1
            FrmListaGen.Lista.RowCount = 10000
            FrmListaGen.Lista.Columns.Item(0).HeaderText = "Categoria"
            FrmListaGen.Lista.Columns.Item(0).Width = FrmListaGen.Lista.Width
            FrmListaGen.Lista.Columns.Item(0).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
            myindice = -1
            Do While Mydatasetp.EOF = False
                myindice = myindice + 1
                FrmListaGen.Lista.Item(0, myindice).Value = Mydatasetp.Fields.Item(Campo).Value
                Mydatasetp.MoveNext()
            Loop
            If myindice > -1 Then
                FrmListaGen.Lista.RowCount = myindice + 1
                FrmListaGen.Show()
            End If
        End If
    End Sub


    Private Sub categoria1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Me.Close()
    End Sub

    Private Sub rigatestata1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rigatestata1.TextChanged

    End Sub

    Private Sub testaOlioClassificato_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles testaOlioClassificato.TextChanged

    End Sub

    ''' <summary>
    ''' F2 lists every distinct campagna from the progressivi table, and the typed text is not used
    ''' as a filter. The always-true where clause only gives the order by something to follow.
    ''' Unlike the categoria lookups, this one closes its recordset once the rows are copied.
    ''' </summary>
    Private Sub campagna_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles campagna.KeyDown
        Dim Mysql As String = ""
        Dim Campo As String
        Dim Tabella As String
        Dim Mydatasetp As Recordset
        Dim myindice As Short
        If e.KeyCode = Keys.F2 Then
            ActControl = ActiveControl
            Mydatasetp = New Recordset
            Campo = "campagna"
            Tabella = "progressivi"
            Mysql = "select distinct " & Campo & " from " & Tabella & " where true "
            Mysql = Mysql & "order by " & Campo
            Mydatasetp.Open(Mysql, Conn, 3, 3)
            FrmListaGen.Text = "Elenco voci"
            FrmListaGen.Lista.ColumnCount = 1
            FrmListaGen.Lista.RowCount = 10000
            FrmListaGen.Lista.Columns.Item(0).HeaderText = "Campagna"
            FrmListaGen.Lista.Columns.Item(0).Width = FrmListaGen.Lista.Width
            FrmListaGen.Lista.Columns.Item(0).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
            myindice = -1
            Do While Mydatasetp.EOF = False
                myindice = myindice + 1
                FrmListaGen.Lista.Item(0, myindice).Value = Mydatasetp.Fields.Item(Campo).Value
                Mydatasetp.MoveNext()
            Loop
            Mydatasetp.Close()
            ' No rows leaves myindice at -1, so the grid is not resized and the list stays hidden.
            If myindice > -1 Then
                FrmListaGen.Lista.RowCount = myindice + 1
                FrmListaGen.Show()
            End If
        End If
    End Sub

    Private Sub campagna_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles campagna.TextChanged

    End Sub

    Private Sub TabPage1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TabPage1.Click

    End Sub

    Private Sub TabPage5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TabPage5.Click

    End Sub

    ''' <summary>
    ''' Only a double-click changes the box's masking, and no handler in this form sets the mask
    ''' back while the form stays open.
    ''' </summary>
    Private Sub passwordsian_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles passwordsian.DoubleClick
        passwordsian.PasswordChar = ""
    End Sub

    Private Sub passwordsian_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles passwordsian.TextChanged

    End Sub
End Class
