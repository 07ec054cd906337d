''' <summary>
''' Corre el código de las pruebas en un hilo de interfaz propio, cierra los cuadros de mensaje que
''' abre el programa anotando su texto, y llama a los métodos privados de las formas.
''' </summary>
Public Module Ayudante

    ''' <summary>Lo que contestan los cuadros de mensaje (Yes en los que preguntan).</summary>
    Public Respuesta As DialogResult = DialogResult.Yes
    ''' <summary>Lo que hace una prueba con cada diálogo propio (no mensaje) que se abre.</summary>
    Public AlAbrir As Action(Of Form)

    ''' <summary>Los mensajes de la llamada a EnUI en curso.</summary>
    Public Mensajes As List(Of String)

    ''' <summary>
    ''' El hilo de interfaz de todas las pruebas, como el programa tiene uno: una forma creada en
    ''' una llamada recibe en la siguiente lo que otro hilo le manda con Invoke.
    ''' </summary>
    Private ReadOnly cola As New System.Collections.Concurrent.BlockingCollection(Of Action)
    Private hiloUI As Thread

    Public Function EnUI(ByVal accion As Action) As List(Of String)
        Dim mensajes As New List(Of String)
        Ayudante.Mensajes = mensajes
        Dim errorUI As Exception = Nothing
        If hiloUI Is Nothing Then
            hiloUI = New Thread(Sub()
                                    For Each trabajo As Action In cola.GetConsumingEnumerable()
                                        trabajo()
                                    Next
                                End Sub) With {.IsBackground = True}
            hiloUI.SetApartmentState(ApartmentState.STA)
            hiloUI.Start()
        End If
        Dim listo As New ManualResetEventSlim
        Dim cultura As CultureInfo = Thread.CurrentThread.CurrentCulture
        cola.Add(Sub()
                     Thread.CurrentThread.CurrentCulture = cultura
                     Dim tmr As New System.Windows.Forms.Timer With {.Interval = 150}
                     AddHandler tmr.Tick, Sub() Atender(mensajes)
                     tmr.Start()
                     Try
                         accion()
                     Catch ex As Exception
                         errorUI = ex
                     End Try
                     tmr.Stop()
                     listo.Set()
                 End Sub)
        If Not listo.Wait(120000) Then Throw New TimeoutException(String.Join(" | ", mensajes))
        AlAbrir = Nothing
        If errorUI IsNot Nothing Then Throw New Exception(errorUI.Message & " | " & String.Join(" | ", mensajes), errorUI)
        Return mensajes
    End Function

    ''' <summary>Procesa los eventos de la interfaz hasta que la condición se cumple.</summary>
    Public Sub Esperar(ByVal condicion As Func(Of Boolean))
        Dim limite As Date = Now.AddSeconds(60)
        While Not condicion() And Now < limite
            Application.DoEvents()
            Thread.Sleep(50)
        End While
    End Sub

    ''' <summary>Los renglones que muestra el visor de un frmCnr_ImpReportes, como texto.</summary>
    Public Function Renglones_reporte(ByVal frm As Form) As List(Of String)
        Dim grd As DataGridView = frm.Controls(0).Controls.OfType(Of DataGridView)().First()
        Return CType(grd.DataSource, DataView).Cast(Of DataRowView)().Select(Function(r) String.Join("|", r.Row.ItemArray.Select(Function(x) Convert.ToString(x).Trim()))).ToList()
    End Function

    Private Sub Atender(ByVal mensajes As List(Of String))
        For Each frm As Form In Application.OpenForms.Cast(Of Form)().ToList()
            If frm.GetType().Name = "MessageBoxForm" Then
                mensajes.Add(CStr(frm.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(frm)))
                Dim botones() As Button = frm.GetType().GetField("buttons", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(frm)
                Dim boton As Button = botones.FirstOrDefault(Function(b) b IsNot Nothing AndAlso b.DialogResult = Respuesta)
                If boton Is Nothing Then boton = botones.First(Function(b) b IsNot Nothing)
                boton.PerformClick()
            ElseIf frm.Modal And AlAbrir IsNot Nothing And frm.Tag Is Nothing Then
                frm.Tag = "atendida"
                AlAbrir(frm)
                ' Un diálogo que se cierra puede volver a mostrarse (ShowDialog otra vez).
                If Not frm.Visible Then frm.Tag = Nothing
            End If
        Next
    End Sub

    Public Function Llamar(ByVal objeto As Object, ByVal metodo As String, ParamArray args() As Object) As Object
        Return objeto.GetType().GetMethod(metodo, BindingFlags.NonPublic Or BindingFlags.Public Or BindingFlags.Instance).Invoke(objeto, args)
    End Function

    Public Function Campo(ByVal objeto As Object, ByVal nombre As String) As Object
        Return objeto.GetType().GetField(nombre, BindingFlags.NonPublic Or BindingFlags.Public Or BindingFlags.Instance).GetValue(objeto)
    End Function

    Public Sub Asignar(ByVal objeto As Object, ByVal nombre As String, ByVal valor As Object)
        objeto.GetType().GetField(nombre, BindingFlags.NonPublic Or BindingFlags.Public Or BindingFlags.Instance).SetValue(objeto, valor)
    End Sub

End Module

''' <summary>
''' BDCnr en el stand-in: la primera llamada hace lo que Form1_Load hace después de sus revisiones
''' con la base (Define_conexion y Verifica_Version sobre la base nueva) y guarda lo que vio.
''' </summary>
Public Module BaseDatos

    Public MensajesVersion As List(Of String)

    Public Function Preparar() As SelviRo.Form1
        Dim frm As SelviRo.Form1 = Nothing
        Dim mensajes = EnUI(Sub()
                                frm = New SelviRo.Form1
                                Llamar(frm, "Define_conexion")
                                If MensajesVersion Is Nothing Then Llamar(frm, "Verifica_Version")
                            End Sub)
        If MensajesVersion Is Nothing Then MensajesVersion = mensajes
        modRemAut = 99
        Return frm
    End Function

    Public Function Escalar(ByVal strSql As String) As Object
        Using cnn As New SqlClient.SqlConnection(modstrCnnBDCNR)
            cnn.Open()
            Return New SqlClient.SqlCommand(strSql, cnn).ExecuteScalar()
        End Using
    End Function

    Public Function Escalar_en(ByVal strBase As String, ByVal strSql As String) As Object
        Using cnn As New SqlClient.SqlConnection(modstrCnnBDCNR.Replace("Initial Catalog=BDCnr", "Initial Catalog=" & strBase))
            cnn.Open()
            Return New SqlClient.SqlCommand(strSql, cnn).ExecuteScalar()
        End Using
    End Function

    Public Function Tabla(ByVal strSql As String) As DataTable
        Dim dt As New DataTable
        Using cnn As New SqlClient.SqlConnection(modstrCnnBDCNR)
            Call New SqlClient.SqlDataAdapter(strSql, cnn).Fill(dt)
        End Using
        Return dt
    End Function

End Module

''' <summary>Carpetas TrfCnr del programa, con las rutas que arma Form1.</summary>
Public Module Carpetas

    Public Function Ruta(ByVal strRuta As String) As String
        Return strRuta.Replace("\"c, "/"c)
    End Function

    Public Sub Crear_TrfCnr()
        IO.Directory.CreateDirectory(Ruta(mstrPathTrf))
        IO.Directory.CreateDirectory(Ruta(mstrPathBak))
    End Sub

    Public Function Entradas(ByVal strZip As String) As List(Of String)
        Using zip = IO.Compression.ZipFile.OpenRead(Ruta(strZip))
            Return zip.Entries.Select(Function(e) e.FullName).OrderBy(Function(n) n).ToList()
        End Using
    End Function

End Module
