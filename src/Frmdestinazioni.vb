Imports ADODB
Public Class Frmdestinazioni
    Dim Giavenuto As Boolean = False
    Dim MyTabella As String = "destinazione"
    Dim Ric1ch As Boolean
    Dim Ric2ch As Boolean
    Dim Ric3ch As Boolean

    ''' <summary>
    ''' Saves the entry whose code is in codice: every table field except ID takes its value from
    ''' the control with the same name, matched case-insensitively on the form itself, inside a
    ''' container, or one level deeper. Fields with no matching control keep their stored value on
    ''' an existing row.
    ''' </summary>
    Private Sub memorizza()
        Dim rs As New Recordset
        Dim F As Field
        Dim T As Control
        Dim miacampo As String
        Dim miatabella As String
        Dim c As Control
        Dim strsql As String
        ' The code is inserted as a number through CdblX, so codice "5" gives "select * from
        ' destinazione where codice=5".
        strsql = "select * from " & MyTabella & " where codice=" & CdblX(codice.Text)
        rs.Open(strsql, Conn, CursorTypeEnum.adOpenStatic, LockTypeEnum.adLockOptimistic)
        ' BOF is true when no row matches, so a code not yet in the table becomes a new row, and
        ' its codice column is filled from the codice control like any other field.
        If rs.BOF Then rs.AddNew()
        With rs
            For Each F In .Fields
                miacampo = UCase(F.Name)
                ' The ID column is never written from a control.
                If miacampo = "ID" Then
                Else
                    For Each T In Me.Controls
                        miatabella = UCase(T.Name)
                        If miacampo = miatabella Then
                            ' These are the ADO date and timestamp types; text that IsDate
                            ' rejects, such as an empty box, is stored as DBNull rather than
                            ' raising an error.
                            If F.Type = 7 Or F.Type = 135 Then
                                If IsDate(T.Text) Then
                                    F.Value = T.Text
                                Else
                                    F.Value = DBNull.Value
                                End If
                            ElseIf F.Type = 6 Or F.Type = 5 Or F.Type = 4 Or F.Type = 3 Or F.Type = 2 Then
                                F.Value = CdblX(T.Text)
                            ElseIf F.Type = 11 Then
                                Dim cb1 As CheckBox
                                cb1 = T
                                F.Value = cb1.Checked
                            Else
                                F.Value = T.Text
                            End If
                            ' A match on the form itself ends the search for this field.
                            Exit For
                        End If
                        ' Containers such as panels or tabs are searched too, because fields can
                        ' be bound to controls placed inside them.
                        If T.HasChildren = True Then
                            For Each c In T.Controls
                                miatabella = UCase(c.Name)
                                If miacampo = miatabella Then
                                    If F.Type = 7 Or F.Type = 135 Then
                                        If IsDate(c.Text) Then
                                            F.Value = c.Text
                                        Else
                                            F.Value = DBNull.Value
                                        End If
                                    ElseIf F.Type = 6 Or F.Type = 5 Or F.Type = 4 Or F.Type = 3 Or F.Type = 2 Then
                                        F.Value = CdblX(c.Text)
                                    ElseIf F.Type = 11 Then
                                        Dim cbc As CheckBox
                                        cbc = c
                                        F.Value = cbc.Checked
                                    Else
                                        F.Value = c.Text
                                    End If
                                    ' This ends only the scan of this container's children; the
                                    ' outer loop goes on with the next top-level control.
                                    Exit For
                                End If
                                If c.HasChildren = True Then
                                    For Each z As Control In c.Controls
                                        miatabella = UCase(z.Name)
                                        If miacampo = miatabella Then
                                            If F.Type = 7 Or F.Type = 135 Then
                                                If IsDate(z.Text) Then
                                                    F.Value = z.Text
                                                Else
                                                    F.Value = DBNull.Value
                                                End If
                                            ElseIf F.Type = 6 Or F.Type = 5 Or F.Type = 4 Or F.Type = 3 Or F.Type = 2 Then
                                                F.Value = CdblX(z.Text)
                                            ElseIf F.Type = 11 Then
                                                Dim cb As New CheckBox
                                                cb = z
                                                F.Value = cb.Checked
                                            Else
                                                F.Value = z.Text
                                            End If
                                            Exit For
                                        End If
                                    Next
                                End If
                            Next
                        End If
                    Next
                End If
            Next
            ' Writes either the edited row or the one added by AddNew.
            .Update()
            .Close()
        End With
    End Sub

    Private Sub Frmdestinazioni_Deactivate(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Deactivate


    End Sub

    Private Sub Frmdestinazioni_FontChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.FontChanged

    End Sub
    ''' <summary>
    ''' Closing the form, including with Escape, saves the entry currently shown.
    ''' </summary>
    Private Sub Frmdestinazioni_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        memorizza()
    End Sub
    Private Sub FrmArticolo_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then Me.Close()
    End Sub

    Public Sub New()

        ' Chiamata richiesta da Progettazione Windows Form.
        InitializeComponent()

        ' Aggiungere il codice di inizializzazione dopo la chiamata InitializeComponent

    End Sub

    ''' <summary>
    ''' codicetemp selects which entry to show. The current entry is saved first, while codice still
    ''' holds its code, because memorizza uses codice to find the row; then the new code is written
    ''' to codice, and its TextChanged handler loads that entry.
    ''' </summary>
    Private Sub codicetemp_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles codicetemp.ValueChanged
        ' An empty codice means no entry is loaded yet, as on first load, so there is nothing to
        ' save.
        If codice.Text <> "" Then
            memorizza()
        End If
        codice.Text = codicetemp.Value
    End Sub

    ''' <summary>
    ''' Loads the row for the code in codice into the controls with matching names, the reverse of
    ''' memorizza, and searches nested controls the same way. The ID field is not skipped here, so a
    ''' control named ID would receive it.
    ''' </summary>
    Private Sub codice_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles codice.TextChanged
        Dim rs As New Recordset
        Dim F As Field
        Dim T As Control
        Dim miacampo As String
        Dim miatabella As String
        Dim C As Control
        Dim strsql As String
        strsql = "select * from " & MyTabella & " where codice=" & CdblX(codice.Text)
        rs.Open(strsql, Conn, CursorTypeEnum.adOpenStatic, LockTypeEnum.adLockOptimistic)
        ' When no row matches, the controls keep what they showed before, and the next save
        ' inserts those values as a new row under the new code.
        If rs.BOF = False Then
            With rs
                For Each F In .Fields
                    miacampo = UCase(F.Name)
                    For Each T In Me.Controls
                        miatabella = UCase(T.Name)
                        If miacampo = miatabella Then
                            C = T
                            ' Fields of type 1 are shown as 1 or 0 according to how NullotoVuoto's
                            ' result converts in the IIf test.
                            If F.Type = 1 Then
                                C.Text = IIf(NullotoVuoto(F.Value), 1, 0)

                            ElseIf F.Type = 11 Then

                                Dim cb As CheckBox
                                cb = C
                                cb.Checked = F.Value
                            Else
                                ' Other values are shown with trailing spaces trimmed, so padded
                                ' text columns do not show their padding.
                                C.Text = RTrim(NullotoVuoto(F.Value))
                            End If
                            Exit For
                        End If
                        If T.HasChildren = True Then
                            For Each c1 As Control In T.Controls
                                miatabella = UCase(c1.Name)
                                If miacampo = miatabella Then
                                    C = c1
                                    If F.Type = 1 Then
                                        C.Text = IIf(NullotoVuoto(F.Value), 1, 0)
                                    ElseIf F.Type = 11 Then
                                        Dim cb1 As CheckBox
                                        cb1 = C
                                        cb1.Checked = F.Value
                                    Else
                                        C.Text = RTrim(NullotoVuoto(F.Value))
                                    End If
                                    Exit For
                                End If
                                If c1.HasChildren = True Then
                                    For Each c2 As Control In c1.Controls
                                        miatabella = UCase(c2.Name)
                                        If miacampo = miatabella Then
                                            C = c2
                                            ' At this depth only Boolean fields get special
                                            ' handling; the type 1 case falls through to the text
                                            ' branch.
                                            If F.Type = 11 Then
                                                Dim cb2 As New CheckBox
                                                cb2 = C
                                                cb2.Checked = F.Value
                                            Else
                                                C.Text = RTrim(NullotoVuoto(F.Value))
                                            End If
                                            Exit For
                                        End If
                                    Next
                                End If
                            Next
                        End If
                    Next
                Next
            End With
        End If
        ' The recordset is closed whether or not a row was found.
        rs.Close()
    End Sub

    Private Sub Frmdestinazioni_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The designer starts codicetemp at 100, so this change fires ValueChanged; codice is
        ' emptied first, so nothing is saved and entry 1 is loaded.
        codice.Text = ""
        codicetemp.Value = 1
    End Sub
End Class
