' Edits rows of the CnrLoc table, each identified by a three-digit key typed in txtClave or picked
' from the frmCnr_ConsultaLoc catalog. Once a key is entered, Proceso_clave reads the Pdv flag
' with a data reader and the rest of the row through a data adapter, binds the name and URL boxes
' to it and records in bolExisteRegistro whether the row exists. Grabar then sends an UPDATE or a
' licence-limited INSERT, and Borrar sends a DELETE after confirmation; every action ends by
' clearing the form and returning focus to the key. All SQL is built as text through PreparaStr
' and run by Actualiza_datos on one shared connection. The module variable modClave carries a
' chosen or saved key between this form and the catalog.
Imports System
Imports System.Data
Imports System.Data.SqlClient 
Imports Microsoft.VisualBasic.DateAndTime
Imports System.Math
Imports System.IO.File
Imports System.Runtime.InteropServices
Public Class frmCnr_AltaLoc

    Public Sub New()
        MyBase.New()

        'El Diseñador de Windows Forms requiere esta llamada.
        InitializeComponent()

        'Agregar cualquier inicialización después de la llamada a InitializeComponent()

    End Sub

    ''' <summary>
    ''' One connection object serves every data method: each sets the connection string and opens it
    ''' on entry and closes it on exit, and several also dispose it.
    ''' </summary>
    Dim cnnBDCnr As New SqlConnection
    Dim cmdLoc As New SqlCommand
    ''' <summary>
    ''' Replaced with a new DataSet on each Leer_Loc; the name and URL boxes are bound to its CnrLoc
    ''' table.
    ''' </summary>
    Dim dasLoc As New DataSet
    Dim dapLoc As New SqlDataAdapter
    Dim davLoc As New DataView
    Dim DarLoc As SqlDataReader
    Dim cmdDatos As New SqlCommand
    ''' <summary>
    ''' SQL text handed to Actualiza_datos, which runs whatever statement the caller left here.
    ''' </summary>
    Dim strDatos As String
    Dim strLoc As String
    ''' <summary>
    ''' True when the current key has a row in CnrLoc, and Proceso_grabar uses it to choose UPDATE
    ''' over INSERT. Leer_Pdv sets it first and Leer_Loc then overwrites it.
    ''' </summary>
    Dim bolExisteRegistro As Boolean
    ''' <summary>
    ''' intMensaje selects the dialog in Exhibe_mensaje, and Respuesta receives the button pressed
    ''' for case 1.
    ''' </summary>
    Dim intMensaje As Integer
    Dim Respuesta As Object
    Dim bolError As Boolean
    Dim intI As Integer
    Dim strTemporal As String
    ''' <summary>
    ''' Validation messages indexed by number, filled by Msg_Error on load.
    ''' </summary>
    Dim MsgErr(10) As String
    ''' <summary>
    ''' A single catalog instance, reused on every ShowDialog.
    ''' </summary>
    Dim frmCatalogoLoc As New frmCnr_ConsultaLoc
    Dim toolTip As New ToolTip
    ''' <summary>
    ''' Row count from Calcular_localizaciones, kept as text.
    ''' </summary>
    Dim strNumLoc As String
    Dim strFechag As String
    Dim strHorag As String
    ''' <summary>
    ''' Pdv flag as the text "0" or "1", as written in the eighteenth INSERT value.
    ''' </summary>
    Dim strPdv As String
    
    Private Sub frmCnr_AltaLoc_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            ' A missing or unreadable logo file is ignored so the form still loads.
            PicLogo.Image = System.Drawing.Image.FromFile(modPathImag & "\cumbre1x.png")
        Catch ex As Exception
        End Try

        ' modClave is cleared so Proceso_consulta_localizaciones does not act on a key left from
        ' an earlier use.
        modClave = ""
        Inicializar_camposTxt()
        ' The editing fields and the Grabar, Cancelar and Borrar buttons stay disabled until a key
        ' has been processed.
        ActivarInactivar_controles(False)
        Msg_Error()
        Tool_tips()

        txtClave.Focus()
    End Sub
    ''' <summary>
    ''' On close the instance is reset to key entry, with an empty, enabled key box.
    ''' </summary>
    Private Sub frmCnr_AltaLoc_Closed(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Closed
        Inicializar_camposTxt()
        ActivarInactivar_controles(False)
        txtClave.Enabled = True
        txtClave.Focus()
    End Sub
    ''' <summary>
    ''' Typing the third digit processes the key at once without Enter. The box is then disabled so
    ''' the key cannot change while its row is edited.
    ''' </summary>
    Private Sub txtClave_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtClave.TextChanged
        If Len(txtClave.Text) = 3 Then
            Proceso_clave()
            txtClave.Enabled = False
            cstrLoc.Focus()
        End If
    End Sub
    Private Sub txtClave_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtClave.KeyDown
        If e.KeyCode = Keys.Down Or e.KeyCode = Keys.Enter Then
            ' An empty box stays at the key with the required-field mark.
            If Valida_clave() = False Then Exit Sub
            ' Left-pads the key with zeros to three digits, so "7" becomes "007".
            txtClave.Text = StrDup(3 - Len(txtClave.Text.Trim), "0") & txtClave.Text.Trim
            ' The padded assignment above also raises TextChanged, which handles three-character
            ' keys the same way.
            Proceso_clave()
            txtClave.Enabled = False
            cstrLoc.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Enter, Tab and Escape are swallowed here because KeyDown handles navigation. Digits and
    ''' control keys such as Backspace pass through, and any other character is rejected by marking
    ''' it handled. Char.IsNumber also accepts non-ASCII numeric characters.
    ''' </summary>
    Private Sub txtClave_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtClave.KeyPress
        If e.KeyChar = ChrW(Keys.Enter) Or e.KeyChar = ChrW(Keys.Tab) Or _
            e.KeyChar = ChrW(Keys.Escape) Then
            e.Handled = True
        Else
            If Char.IsNumber(e.KeyChar) Or Char.IsControl(e.KeyChar) Then
                Me.OnKeyPress(e)
            Else
                e.Handled = True
            End If
        End If
    End Sub
    ''' <summary>
    ''' Up or Escape in the name box abandons the current record without saving and goes back to key
    ''' entry.
    ''' </summary>
    Private Sub cstrLoc_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cstrLoc.KeyUp
        If e.KeyCode = Keys.Up Or e.KeyCode = Keys.Escape Then
            Inicializar_camposTxt()
            ActivarInactivar_controles(False)
            txtClave.Enabled = True
            txtClave.Focus()
        End If
    End Sub
    Private Sub tbaPrincipal_ButtonClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.ToolBarButtonClickEventArgs) Handles tbaPrincipal.ButtonClick
        ' Toolbar positions: 1 is Consultar, 9 Grabar, 11 Cancelar and 13 Borrar; the other
        ' positions are separators. Reordering the buttons in the designer changes these indices.
        Select Case tbaPrincipal.Buttons.IndexOf(e.Button)
            ' Consultar opens the catalog, and focus moves to the name box when it returns,
            ' whether or not a key was selected.
            Case 1 : Proceso_consulta_localizaciones() : cstrLoc.Focus()
            Case 9 : Proceso_grabar()
            Case 11 : Proceso_cancelar()
            Case 13 : Proceso_borrar()
        End Select
    End Sub
    ''' <summary>
    ''' Menu route to the same catalog query as toolbar position 1.
    ''' </summary>
    Private Sub mnuConLoc_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuConLoc.Click
        Proceso_consulta_localizaciones() : cstrLoc.Focus()
    End Sub
    Private Sub Proceso_grabar()
        ' Only the name is required; URLs may be empty and are then stored as NULL by PreparaStr.
        If ValidaCampos() = False Then Exit Sub
        If chkPdv.Checked = False Then
            strPdv = "0"
        Else
            strPdv = "1"
        End If
        ' bolExisteRegistro was set when the key was read, so the row is updated if it existed
        ' then and inserted otherwise.
        If bolExisteRegistro = True Then
            Try
                strLoc = "UPDATE CnrLoc SET CnrLoc_Nom = " & PreparaStr(cstrLoc.Text.Trim) & _
                " ,CnrLoc_Url = " & PreparaStr(cStrUrl.Text.Trim) & _
                " ,CnrLoc_UrlVideo = " & PreparaStr(cstrUrlVideo.Text.Trim) & _
                " ,CnrLoc_Pdv = " & PreparaStr(strPdv) & _
                " WHERE CnrLoc_Clave = " & PreparaStr(txtClave.Text.Trim)
                ' The adapter's UpdateCommand is only assigned; the statement itself runs through
                ' strDatos in Actualiza_datos.
                dapLoc.UpdateCommand = New SqlCommand(strLoc, cnnBDCnr)
                strDatos = strLoc
                Actualiza_datos()
                ' The saved key is left in modClave, which Proceso_consulta_localizaciones checks
                ' after the catalog closes.
                modClave = txtClave.Text
            Catch ex As Exception
                ' Actualiza_datos reports its own database errors, so this handler only sees
                ' failures while the command is being built.
                MessageBox.Show("Error al modificar: " & Err.Number & " " & Err.Description, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Finally
                dapLoc.Dispose()
                Beep()
            End Try
        Else
            ' New rows are limited by modRemAut. With modRemAut = 5, four existing rows give 4 + 1
            ' = 5 and the insert proceeds, while five rows give 6 and the save stops with the form
            ' unchanged.
            Calcular_localizaciones()
            If Val(strNumLoc) + 1 > modRemAut Then
                MessageBox.Show("Sólo tiene autorizadas " & modRemAut.ToString() & " licencias " & vbCr & "Comuniquese a Cumbre...", "Alta no autorizada ", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If
            Try
                ' The date is stored as eight-digit yyyyMMdd text, and the time in the current
                ' culture's long time format.
                strFechag = Format(Today.Date(), "yyyyMMdd")
                strHorag = TimeOfDay.ToLongTimeString

                ' Values are positional: key, name, URL, date, time, eleven zero columns, video
                ' URL and Pdv, eighteen in all. This puts Pdv at index 17, where Leer_Pdv reads
                ' it. PreparaStr(0) converts the integer to "0", so each zero is sent as the
                ' quoted text '0'.
                strLoc = "INSERT INTO CnrLoc VALUES (" & _
                    PreparaStr(txtClave.Text.Trim) & _
                    "," & PreparaStr(cstrLoc.Text.Trim) & _
                    "," & PreparaStr(cStrUrl.Text.Trim) & _
                    "," & PreparaStr(strFechag) & _
                    "," & PreparaStr(strHorag) & _
                    "," & PreparaStr(0) & _
                    "," & PreparaStr(0) & _
                    "," & PreparaStr(0) & _
                    "," & PreparaStr(0) & _
                    "," & PreparaStr(0) & _
                    "," & PreparaStr(0) & _
                    "," & PreparaStr(0) & _
                    "," & PreparaStr(0) & _
                    "," & PreparaStr(0) & _
                    "," & PreparaStr(0) & _
                    "," & PreparaStr(0) & _
                    "," & PreparaStr(cstrUrlVideo.Text.Trim) & _
                    "," & PreparaStr(strPdv) & _
                    ")"
                dapLoc.InsertCommand = New SqlCommand(strLoc, cnnBDCnr)
                strDatos = strLoc
                Actualiza_datos()
                modClave = txtClave.Text
            Catch ex As Exception
                MessageBox.Show("Error al insertar: " & Err.Number & " " & Err.Description, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Finally
                dapLoc.Dispose()
                Beep()
            End Try
        End If
        ' The form is reset after either branch, whether or not the statement succeeded; only the
        ' licence check exits early.
        Inicializar_camposTxt()
        ActivarInactivar_controles(False)
        txtClave.Enabled = True
        txtClave.Focus()
    End Sub
     
    ''' <summary>
    ''' Counts the rows of CnrLoc into strNumLoc for the licence check. On failure strNumLoc keeps
    ''' its previous value.
    ''' </summary>
    Private Sub Calcular_localizaciones()
        Try
            cnnBDCnr.ConnectionString = modstrCnnBDCNR
            cnnBDCnr.Open()

            strLoc = "SELECT COUNT(CnrLoc_Clave) FROM CnrLoc"
            cmdLoc = New SqlCommand(strLoc, cnnBDCnr)
            ' ExecuteScalar returns the single COUNT value; ToString keeps it as text, and
            ' Proceso_grabar converts it back with Val.
            strNumLoc = cmdLoc.ExecuteScalar.ToString()

        Catch ex As Exception
            MessageBox.Show("Error al calcular número de sucursales: " & Err.Number & " " & Err.Description, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            cmdLoc.Dispose()
            cnnBDCnr.Close()
            cnnBDCnr.Dispose()
        End Try
    End Sub
    Private Sub Proceso_cancelar()
        Inicializar_camposTxt()
        ActivarInactivar_controles(False)
        txtClave.Enabled = True
        txtClave.Focus()
    End Sub
    ''' <summary>
    ''' Deletes the row for the key in txtClave after a Yes in the confirmation shown by
    ''' Exhibe_mensaje. Either answer resets the form.
    ''' </summary>
    Private Sub Proceso_borrar()
        intMensaje = 1
        Exhibe_mensaje()
        ' Respuesta holds the DialogResult boxed as Object, so this comparison only matches after
        ' case 1 of Exhibe_mensaje has run.
        If Respuesta = DialogResult.Yes Then
            Try
                ' The key is not trimmed here, but PreparaStr trims it before quoting, as in the
                ' other statements.
                strLoc = "DELETE FROM CnrLoc WHERE CnrLoc_Clave = " & PreparaStr(txtClave.Text)
                dapLoc.DeleteCommand = New SqlCommand(strLoc, cnnBDCnr)
                strDatos = strLoc
                Actualiza_datos()
            Catch ex As Exception
                MessageBox.Show("Error al borrar: " & Err.Number & " " & Err.Description, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Finally
                dapLoc.Dispose()
                Beep()
            End Try
        End If
        Inicializar_camposTxt()
        ActivarInactivar_controles(False)
        txtClave.Enabled = True
        txtClave.Focus()
    End Sub
    ''' <summary>
    ''' Shows the catalog modally. If modClave then holds a key, that row is loaded as if the key
    ''' had been typed, and the key box is locked.
    ''' </summary>
    Private Sub Proceso_consulta_localizaciones()
        frmCatalogoLoc.ShowDialog()
        If modClave = "" Then
            txtClave.Focus()
        Else
            txtClave.Text = modClave
            ActivarInactivar_controles(True)
            Leer_Loc()
            txtClave.Enabled = False
        End If
    End Sub
    Private Sub Proceso_clave()
        If Valida_clave() = False Then Exit Sub
        ' The Pdv flag is read first, then the rest of the row is bound. Leer_Loc's existence
        ' check runs last, and that is the result Proceso_grabar sees.
        Leer_Pdv()
        ' A value other than "0" or "1" leaves the checkbox as it was; Leer_Pdv's own fallback is
        ' "0".
        Select Case strPdv
            Case "0"
                chkPdv.Checked = False
            Case "1"
                chkPdv.Checked = True
        End Select
        ActivarInactivar_controles(True)
        Leer_Loc()
    End Sub
    ''' <summary>
    ''' Loads the row for the current key into dasLoc and binds the boxes to it. Existence is judged
    ''' by whether the bound name box ends up non-empty. A key with no row fills an empty table, so
    ''' the boxes stay blank and the save becomes an INSERT.
    ''' </summary>
    Private Sub Leer_Loc()
        Try
            strLoc = "SELECT * FROM CnrLoc WHERE CnrLoc_Clave = " & PreparaStr(txtClave.Text)
            dapLoc.SelectCommand = New SqlCommand(strLoc, cnnBDCnr)
            strDatos = strLoc
            ' Actualiza_datos executes the SELECT as a non-query and discards its rows; the data
            ' used comes from Fill below.
            Actualiza_datos()
            dasLoc = New DataSet
            ' The connection is closed at this point, so Fill opens and closes it by itself.
            dapLoc.Fill(dasLoc, "CnrLoc")
            Vincula_cuadrosTxt()
        Catch ex As Exception
            MessageBox.Show("Error al leer: " & Err.Number & " " & Err.Description, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            dasLoc.Dispose()
            dapLoc.Dispose()
        End Try
        If cstrLoc.Text = "" Then
            bolExisteRegistro = False
        Else
            bolExisteRegistro = True
        End If
    End Sub
    ''' <summary>
    ''' Runs the statement in strDatos on the shared connection and then closes the connection
    ''' without disposing it. Errors are shown in a message box instead of being thrown, so callers
    ''' continue after a failed statement.
    ''' </summary>
    Private Sub Actualiza_datos()
        Try
            cnnBDCnr.ConnectionString = modstrCnnBDCNR
            cnnBDCnr.Open()
            cmdDatos = New SqlCommand(strDatos, cnnBDCnr)
            cmdDatos.ExecuteNonQuery()
        Catch ex As Exception
            MessageBox.Show("Error al actualizar datos:" & Err.Number & " " & Err.Description, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            cmdDatos.Dispose()
            cnnBDCnr.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Also enables or disables the Grabar, Cancelar and Borrar toolbar buttons. Consultar is not
    ''' touched, so the catalog stays available in both states.
    ''' </summary>
    Private Sub ActivarInactivar_controles(ByVal bolValor As Boolean)
        cstrLoc.Enabled = bolValor
        chkPdv.Enabled = bolValor
        cStrUrl.Enabled = bolValor
        cstrUrlVideo.Enabled = bolValor
        Grabar.Enabled = bolValor
        Cancelar.Enabled = bolValor
        Borrar.Enabled = bolValor
    End Sub
    ''' <summary>
    ''' Clearing txtClave raises TextChanged with empty text, which does not reach the
    ''' three-character check.
    ''' </summary>
    Private Sub Inicializar_camposTxt()
        txtClave.Clear()
        cstrLoc.Clear()
        chkPdv.Checked = False
        cStrUrl.Clear()
        cstrUrlVideo.Clear()
        Limpiar_ErrorProv()
    End Sub
    Private Sub Vincula_cuadrosTxt()
        ' Earlier bindings are removed first, because adding a second Text binding to the same
        ' control throws.
        Desvincula_cuadrosTxt()
        Try
            cstrLoc.DataBindings.Add(New Binding("Text", dasLoc, "CnrLoc.CnrLoc_Nom"))
            ' Each box's text is trimmed right after binding to drop leading and trailing spaces
            ' from the stored value.
            cstrLoc.Text = cstrLoc.Text.Trim
            cStrUrl.DataBindings.Add(New Binding("Text", dasLoc, "CnrLoc.CnrLoc_Url"))
            cStrUrl.Text = cStrUrl.Text.Trim
            cstrUrlVideo.DataBindings.Add(New Binding("Text", dasLoc, "CnrLoc.CnrLoc_UrlVideo"))
            cstrUrlVideo.Text = cstrUrlVideo.Text.Trim
        Catch ex As Exception
            MessageBox.Show("Error al vincular: " & Err.Number & " " & Err.Description, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub
    Private Sub Desvincula_cuadrosTxt()
        txtClave.DataBindings.Clear()
        cstrLoc.DataBindings.Clear()
        cStrUrl.DataBindings.Clear()
        cstrUrlVideo.DataBindings.Clear()
    End Sub
    ''' <summary>
    ''' Turns a value into a SQL literal. A blank or whitespace value becomes the unquoted keyword
    ''' NULL; anything else has each single quote doubled, is trimmed and is wrapped in quotes, so
    ''' a'b becomes 'a''b'.
    ''' </summary>
    Private Function PreparaStr(ByVal strValor As String) As String
        If strValor.Trim = "" Then
            Return "NULL"
        Else
            strValor = Microsoft.VisualBasic.Strings.Replace(strValor, "'", "''")
            Return "'" & strValor.Trim & "'"
        End If
    End Function
    ''' <summary>
    ''' Exit Function leaves the Boolean default False, after marking the empty name box. Otherwise
    ''' the mark is cleared and True is returned.
    ''' </summary>
    Private Function ValidaCampos() As Boolean

        If cstrLoc.Text = "" Then
            Beep()
            ErrorProv.SetError(cstrLoc, MsgErr(0))
            Exit Function
        Else
            ErrorProv.SetError(cstrLoc, "")
        End If
        Return True

    End Function
    ''' <summary>
    ''' Same pattern for the key box; only emptiness is checked, not length or digits.
    ''' </summary>
    Private Function Valida_clave() As Boolean

        If txtClave.Text = "" Then
            Beep()
            ErrorProv.SetError(txtClave, MsgErr(0))
            Exit Function
        Else
            ErrorProv.SetError(txtClave, "")
        End If
        Return True

    End Function
    Private Sub Limpiar_ErrorProv()

        ErrorProv.SetError(txtClave, "")
        ErrorProv.SetError(cstrLoc, "")
        ErrorProv.SetError(cStrUrl, "")
        ErrorProv.SetError(cstrUrlVideo, "")

    End Sub
    Private Function Valida_RegistroCiudad() As Boolean

        If cstrLoc.Text = "" Then
            Beep()
            ErrorProv.SetError(txtClave, MsgErr(6))
            Exit Function
        Else
            ErrorProv.SetError(txtClave, "")
        End If
        Return True

    End Function

    ''' <summary>
    ''' Only indices 0 to 7 are filled; the shown validators use 0 and 6.
    ''' </summary>
    Private Sub Msg_Error()
        MsgErr(0) = "Este campo requiere información"
        MsgErr(1) = "No se permite la comilla"
        MsgErr(2) = "Sólo números"
        MsgErr(3) = "Sólo letras"
        MsgErr(4) = "Seleccione una fecha"
        MsgErr(5) = "Opción inválida"
        MsgErr(6) = "No existe la clave de ciudad"
        MsgErr(7) = "No existe la tabla de iva"
    End Sub
    Private Sub Tool_tips()
        ToolTip1.SetToolTip(txtClave, "Click en boton secundario," & vbCr & "para consultar sucursales")
    End Sub
    ''' <summary>
    ''' Case 1 stores the Yes/No answer in Respuesta for Proceso_borrar. Case 2 only shows a notice
    ''' and leaves Respuesta unchanged.
    ''' </summary>
    Private Sub Exhibe_mensaje()
        Select Case intMensaje
            Case 1 : Respuesta = MessageBox.Show("Desea borrar el registro?", "Aviso!", MessageBoxButtons.YesNo, MessageBoxIcon.Warning)
            Case 2 : MessageBox.Show("El registro está relacionado", "Opción no permitida!", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End Select
    End Sub

    ''' <summary>
    ''' Reads the Pdv flag from column index 17 of the key's row with a data reader, defaulting to
    ''' "0", and sets bolExisteRegistro when a row is found.
    ''' </summary>
    Private Sub Leer_Pdv()
        strPdv = "0"
        Try

            bolExisteRegistro = False
            cnnBDCnr.ConnectionString = modstrCnnBDCNR
            cnnBDCnr.Open()
            strLoc = "SELECT * FROM CnrLoc WHERE CnrLoc_Clave = " & PreparaStr(txtClave.Text)
            cmdLoc = New SqlCommand(strLoc, cnnBDCnr)
            dapLoc.SelectCommand = New SqlCommand(strLoc, cnnBDCnr)
            DarLoc = cmdLoc.ExecuteReader
            If DarLoc.HasRows Then
                If DarLoc.Read Then
                    Try
                        ' GetString throws when the column is NULL or not a string. The inner
                        ' handler then falls back to "0", so existence is still recorded.
                        strPdv = DarLoc.GetString(17).Trim
                    Catch ex As Exception
                        strPdv = "0"
                    End Try
                    bolExisteRegistro = True
               End If
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        Finally
            cmdLoc.Dispose()
            dapLoc.Dispose()
            ' The reader is closed before the connection. DarLoc is Nothing if no query has
            ' reached ExecuteReader yet.
            If DarLoc IsNot Nothing Then DarLoc.Close()
            cnnBDCnr.Close()
            cnnBDCnr.Dispose()
        End Try

    End Sub
End Class
