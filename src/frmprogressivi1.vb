' Edits the progressivi row of one campaign by matching database field names to control names. On
' load, the campaign comes from the shared Parametri recordset. Each activation reads that
' campaign's row and copies each field into the control with the same name, ignoring case,
' searching the form, its children and their children. Closing the form writes the controls back,
' adding a row after a login dialog if none exists, and then reopens the shared progressiv
' recordset. The second button fills the controls from another campaign's row but keeps the
' current campaign name.
Imports ADODB

Public Class frmprogressivi1
    Dim Giavenuto As Boolean = False

    ''' <summary>
    ''' Table named in the Activated, FormClosing and Button2 queries; the reopen of progressiv
    ''' after saving names the table literally, so changing this value does not change that query.
    ''' </summary>
    Dim MyTabella As String = "progressivi"

    Dim Ric1ch As Boolean
    Dim Ric2ch As Boolean
    Dim Ric3ch As Boolean

    ''' <summary>
    ''' Reads the row for the campaign in Campagna and copies it into the controls. It runs on every
    ''' activation, not only the first, so returning to the form from another window reloads the
    ''' stored values over whatever the controls hold. If no row exists the controls keep their
    ''' contents, and only the first returned row is used.
    ''' </summary>
    Private Sub FrmParametri_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        Dim Sql As String
        Dim campo As ADODB.Field
        Dim Rec As New Recordset
        Dim ctl As Control, ctl1 As Control
        Dim NameField As String
        Dim Name As String

        Dim ctl2 As Control
        Dim ctl3 As Control
        ' The campaign text is passed through Rp before being placed between single quotes in the
        ' SQL.
        Sql = "select * from " & MyTabella & " where campagna='" & Rp(Campagna.Text) & "'"

        Rec.Open(Sql, Conn, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockOptimistic)
        ' BOF right after Open means the query returned no rows.
        If Not Rec.BOF Then

            ' For each field the search walks the top-level controls in order and, under each one,
            ' its children and grandchildren; the first control whose upper-cased name equals the
            ' upper-cased field name wins, so field Fattura fills control fattura. Controls nested
            ' deeper than three levels are never matched, and fields with no matching control are
            ' skipped.
            For Each campo In Rec.Fields
                NameField = UCase(campo.Name)
                For Each ctl1 In Me.Controls
                    Name = UCase(ctl1.Name)
                    If NameField = Name Then
                        ctl = ctl1
                        ' Fields of type code 1 are shown as 1 when the value from NullotoVuoto is
                        ' true and as 0 otherwise.
                        If campo.Type = 1 Then
                            ctl.Text = IIf(NullotoVuoto(campo.Value), 1, 0)
                        ElseIf campo.Type = DataTypeEnum.adBoolean Then
                            ' Boolean fields need a CheckBox here; any other control with the same
                            ' name makes this assignment throw an invalid cast.
                            Dim chk As CheckBox = ctl
                            chk.Checked = campo.Value
                        Else
                            ' Other values go through NullotoVuoto and lose trailing blanks, so a
                            ' later save writes back the trimmed text.
                            ctl.Text = RTrim(NullotoVuoto(campo.Value))
                        End If
                        ' Jumping to Proximo ends the search for this field, so a second control
                        ' with the same name is never filled.
                        GoTo Proximo
                    Else
                        If ctl1.HasChildren Then
                            For Each ctl2 In ctl1.Controls
                                Name = UCase(ctl2.Name)
                                If NameField = Name Then
                                    ctl = ctl2
                                    If campo.Type = 1 Then
                                        ctl.Text = IIf(NullotoVuoto(campo.Value), 1, 0)
                                    ElseIf campo.Type = DataTypeEnum.adBoolean Then
                                        Dim chk As CheckBox = ctl
                                        chk.Checked = campo.Value
                                    Else
                                        ctl.Text = RTrim(NullotoVuoto(campo.Value))
                                    End If
                                    GoTo Proximo
                                End If
                                If ctl2.HasChildren Then
                                    For Each ctl3 In ctl2.Controls
                                        Name = UCase(ctl3.Name)
                                        If NameField = Name Then
                                            ctl = ctl3
                                            ' At this depth there is no type-1 branch, so such a
                                            ' field matching a grandchild control gets its value
                                            ' through the Else branch instead of the 1/0 form.
                                            If campo.Type = DataTypeEnum.adBoolean Then
                                                Dim chk As New CheckBox
                                                chk = ctl
                                                chk.Checked = campo.Value
                                            Else
                                                ctl.Text = RTrim(NullotoVuoto(campo.Value))
                                            End If
                                            GoTo Proximo
                                        End If
                                    Next
                                End If
                            Next
                        End If

                    End If
                Next
Proximo:
            Next

        End If
        Rec.Close()
    End Sub
    ''' <summary>
    ''' Saves the controls into the campaign's row when the form closes, whether by Escape, Button1
    ''' or the window frame. Because the handler takes plain EventArgs it cannot cancel the close,
    ''' so when the login below fails the form still closes without saving.
    ''' </summary>
    Private Sub FrmParametri_FormClosing(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.FormClosing
        Dim Rec As New Recordset
        Dim Sql As String
        Dim campo As ADODB.Field
        Dim ctl As Control
        Dim name As String
        Dim NameField As String

        Dim ctl2 As Control
        Dim ctl3 As Control

        Sql = "select * from " & MyTabella & " where campagna='" & Rp(Campagna.Text) & "'"
        Rec.Open(Sql, Conn, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockOptimistic)

        ' With no row found, the frmlogingiorno dialog must leave the shared loginresponse flag
        ' True before a new row is created.
        If Rec.BOF Then
            Dim ff As New frmlogingiorno
            ff.ShowDialog()
            ff.Dispose()
            If loginresponse = False Then
                Rec.Close()
                Exit Sub
            End If

            ' AddNew makes a blank row current for the loop below; its campagna value comes from
            ' the Campagna control, whose name matches that field.
            Rec.AddNew()
        End If
        With Rec
            For Each campo In .Fields
                NameField = UCase(campo.Name)
                ' ID is skipped so the key is never written from a control of the same name.
                If NameField = "ID" Then
                    Continue For
                End If
                For Each ctl In Me.Controls
                    name = UCase(ctl.Name)
                    If NameField = name Then
                        ' Date fields take the text only when IsDate accepts it; empty or
                        ' unparsable text such as "abc" stores NULL instead of failing.
                        If campo.Type = DataTypeEnum.adDate _
                        Or campo.Type = DataTypeEnum.adDBTimeStamp Then
                            If IsDate(ctl.Text) Then
                                campo.Value = ctl.Text

                            Else
                                campo.Value = DBNull.Value

                            End If

                        ElseIf campo.Type = DataTypeEnum.adCurrency _
                        Or campo.Type = DataTypeEnum.adDouble _
                        Or campo.Type = DataTypeEnum.adSingle _
                        Or campo.Type = DataTypeEnum.adInteger Or campo.Type = DataTypeEnum.adSmallInt Then
                            ' Numeric fields receive the Double that CdblX makes from the control
                            ' text.
                            campo.Value = CdblX(ctl.Text)
                        ElseIf campo.Type = DataTypeEnum.adBoolean Then
                            Dim SomeCheckBox1 As CheckBox
                            SomeCheckBox1 = ctl
                            ' The matched control must be a CheckBox; its Checked state becomes
                            ' the field value.
                            campo.Value = SomeCheckBox1.Checked
                        Else
                            campo.Value = ctl.Text
                        End If

                        ' Prossimo moves on to the next field once the first matching control has
                        ' been written.
                        GoTo Prossimo
                    Else
                        If ctl.HasChildren Then
                            For Each ctl2 In ctl.Controls
                                name = UCase(ctl2.Name)
                                If NameField = name Then
                                    If campo.Type = DataTypeEnum.adDate _
                                    Or campo.Type = DataTypeEnum.adDBTimeStamp Then
                                        If IsDate(ctl2.Text) Then
                                            campo.Value = ctl2.Text
                                        Else
                                            campo.Value = DBNull.Value
                                        End If
                                    ElseIf campo.Type = DataTypeEnum.adCurrency _
                                    Or campo.Type = DataTypeEnum.adDouble _
                                    Or campo.Type = DataTypeEnum.adSingle _
                                    Or campo.Type = DataTypeEnum.adInteger Then
                                        ' At this depth adSmallInt is not in the numeric list, so
                                        ' a small-integer field matching a child control receives
                                        ' the raw text through the Else branch.
                                        campo.Value = CdblX(ctl2.Text)
                                    ElseIf campo.Type = DataTypeEnum.adBoolean Then
                                        campo.Value = CType(ctl2, CheckBox).Checked
                                    Else
                                        campo.Value = ctl2.Text
                                    End If
                                    GoTo Prossimo
                                End If
                                If ctl2.HasChildren Then
                                    For Each ctl3 In ctl2.Controls
                                        name = UCase(ctl3.Name)
                                        If NameField = name Then
                                            If campo.Type = DataTypeEnum.adDate _
                                            Or campo.Type = DataTypeEnum.adDBTimeStamp Then
                                                If IsDate(ctl3.Text) Then
                                                    campo.Value = ctl3.Text
                                                Else
                                                    campo.Value = DBNull.Value
                                                End If
                                            ElseIf campo.Type = DataTypeEnum.adCurrency _
                                            Or campo.Type = DataTypeEnum.adDouble _
                                            Or campo.Type = DataTypeEnum.adSingle _
                                            Or campo.Type = DataTypeEnum.adInteger Or campo.Type = DataTypeEnum.adSmallInt Then
                                                campo.Value = CdblX(ctl3.Text)
                                            ElseIf campo.Type = DataTypeEnum.adBoolean Then
                                                Dim SomeCheckBox1 As New CheckBox
                                                SomeCheckBox1 = ctl3
                                                campo.Value = SomeCheckBox1.Checked
                                            Else
                                                campo.Value = ctl3.Text
                                            End If
                                            GoTo Prossimo
                                        End If
                                    Next
                                End If
                            Next
                        End If
                    End If
                Next
Prossimo:
            Next
        End With
        ' Update commits either the edited existing row or the one created by AddNew.
        Rec.Update()
        Rec.Close()
        '    aggiornamento progressivi prodotti
        Rec = Nothing
        ' The shared progressiv recordset is closed and reopened so later readers see the values
        ' just saved. It is filtered by the campaign in Parametri, not by the Campagna control;
        ' the Load handler filled Campagna from Parametri, so both normally name the same
        ' campaign.
        progressiv.Close()
        progressiv.Open("select * from progressivi where campagna='" & Rp(Parametri.Fields("Campagna").Value) & "'", Conn, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockOptimistic)
    End Sub



    ''' <summary>
    ''' Escape closes the form, which runs FormClosing and saves the controls.
    ''' </summary>
    Private Sub FrmArticolo_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then
            Me.Close()
        End If
    End Sub
    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub
    ''' <summary>
    ''' Load runs before the first Activated event, so the campaign set here is the one whose row
    ''' gets loaded.
    ''' </summary>
    Private Sub FrmClienti_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Campagna.Text = Parametri.Fields.Item("campagna").Value


    End Sub

    ''' <summary>
    ''' Closing here also triggers the save in FormClosing.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Me.Close()
    End Sub

    Private Sub fattura_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles fattura.DoubleClick

    End Sub

    Private Sub fattura_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles fattura.TextChanged

    End Sub

    ''' <summary>
    ''' copia i campi della campagna precedente di nome scritto in campagnaprecedente
    ''' in campagna 
    ''' </summary>
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        ' Uses the same field-to-control matching as the Activated handler but reads the row of
        ' the campaign typed in Campagnaprecedente. Nothing is written here: the copied values are
        ' saved under the current campaign only when the form closes, and an activation before
        ' then reloads the stored row over them.
        Dim Sql As String
        Dim campo As ADODB.Field
        Dim Rec As New Recordset
        Dim ctl As Control, ctl1 As Control
        Dim NameField As String
        Dim Name As String
        Dim campagnatmp As String
        Dim ctl2 As Control
        Dim ctl3 As Control
        ' The current name is kept because the copied row's campagna field matches the Campagna
        ' control and overwrites it during the loop.
        campagnatmp = Campagna.Text()
        Sql = "select * from " & MyTabella & " where campagna='" & Rp(Campagnaprecedente.Text) & "'"

        Rec.Open(Sql, Conn, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockOptimistic)
        ' If the source campaign has no row, the controls are left unchanged.
        If Not Rec.BOF Then

            For Each campo In Rec.Fields
                NameField = UCase(campo.Name)
                For Each ctl1 In Me.Controls
                    Name = UCase(ctl1.Name)
                    If NameField = Name Then
                        ctl = ctl1
                        If campo.Type = 1 Then
                            ctl.Text = IIf(NullotoVuoto(campo.Value), 1, 0)
                        ElseIf campo.Type = DataTypeEnum.adBoolean Then
                            Dim chk As CheckBox = ctl
                            chk.Checked = campo.Value
                        Else
                            ctl.Text = RTrim(NullotoVuoto(campo.Value))
                        End If
                        GoTo Proximo
                    Else
                        If ctl1.HasChildren Then
                            For Each ctl2 In ctl1.Controls
                                Name = UCase(ctl2.Name)
                                If NameField = Name Then
                                    ctl = ctl2
                                    If campo.Type = 1 Then
                                        ctl.Text = IIf(NullotoVuoto(campo.Value), 1, 0)
                                    ElseIf campo.Type = DataTypeEnum.adBoolean Then
                                        Dim chk As CheckBox = ctl
                                        chk.Checked = campo.Value
                                    Else
                                        ctl.Text = RTrim(NullotoVuoto(campo.Value))
                                    End If
                                    GoTo Proximo
                                End If
                                If ctl2.HasChildren Then
                                    For Each ctl3 In ctl2.Controls
                                        Name = UCase(ctl3.Name)
                                        If NameField = Name Then
                                            ctl = ctl3
                                            If campo.Type = DataTypeEnum.adBoolean Then
                                                Dim chk As New CheckBox
                                                chk = ctl
                                                chk.Checked = campo.Value
                                            Else
                                                ctl.Text = RTrim(NullotoVuoto(campo.Value))
                                            End If
                                            GoTo Proximo
                                        End If
                                    Next
                                End If
                            Next
                        End If

                    End If
                Next
Proximo:
            Next

        End If
        Rec.Close()
        ' Restoring the name makes the FormClosing save target the current campaign, not the
        ' source one.
        Campagna.Text = campagnatmp
    End Sub
End Class
