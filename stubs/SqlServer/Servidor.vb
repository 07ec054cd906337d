' Stand-in del servidor SQL Server: habla TDS 7.0 por TCP en 127.0.0.1 (inicio de sesión sin
' cifrado, lotes SQL) y pasa el SQL a SQLite (Mono.Data.Sqlite), un archivo por base de datos.
'
' Uso: mono SqlServer.exe PUERTO CARPETA [BASE=esquema.sql ...]
'   Cada BASE que aún no existe en CARPETA se crea con su esquema.

Module Servidor

    Public Carpeta As String

    Sub Main(ByVal args() As String)
        Carpeta = Path.GetFullPath(args(1))
        Directory.CreateDirectory(Carpeta)
        Consultas.Registrar_funciones()
        For Each strEsquema As String In args.Skip(2)
            Dim partes() As String = strEsquema.Split("="c)
            If Not File.Exists(Consultas.Archivo(partes(0))) Then
                Using cnn = Consultas.Abrir(partes(0), True)
                    For Each strSql As String In Text.RegularExpressions.Regex.Replace(File.ReadAllText(partes(1)), "--.*", "").Split(";"c)
                        If strSql.Trim() <> "" Then Consultas.Ejecutar(cnn, strSql, Nothing)
                    Next
                End Using
            End If
        Next
        ' Listens only on the loopback address, whereas SQL Server accepts connections on the
        ' addresses and ports its configuration names.
        Dim escucha As New TcpListener(IPAddress.Loopback, CInt(args(0)))
        escucha.Start()
        Console.WriteLine("SqlServer en 127.0.0.1:" & args(0))
        Do
            Dim cliente As TcpClient = escucha.AcceptTcpClient()
            Dim sesion As New Sesion(cliente)
            Dim hilo As New Thread(AddressOf sesion.Atender)
            hilo.IsBackground = True
            hilo.Start()
        Loop
    End Sub

End Module

''' <summary>
''' Una conexión de un cliente: recibe paquetes TDS y contesta con tokens.
''' </summary>
Public Class Sesion

    Private ReadOnly cliente As TcpClient
    Private ReadOnly flujo As NetworkStream
    Private cnn As Mono.Data.Sqlite.SqliteConnection
    Private salida As New MemoryStream

    Public Sub New(ByVal tcp As TcpClient)
        cliente = tcp
        flujo = tcp.GetStream()
    End Sub

    Public Sub Atender()
        Try
            Do
                Dim tipo As Byte
                Dim datos() As Byte = Recibir(tipo)
                If datos Is Nothing Then Exit Do
                Select Case tipo
                    Case &H12 : Prelogin()
                    Case &H10 : Iniciar_sesion(datos)
                    Case &H1 : Lote(Encoding.Unicode.GetString(datos, BitConverter.ToInt32(datos, 0), datos.Length - BitConverter.ToInt32(datos, 0)), Nothing)
                    Case &H3 : Procedimiento(datos)
                    ' Any other message type gets a single DONE token and is otherwise ignored,
                    ' whereas SQL Server also acts on other message types such as attention
                    ' (cancel) and bulk load.
                    Case Else : Hecho(&HFD, &H20, 0)
                End Select
                Enviar()
            Loop
        Catch ex As IOException
        Finally
            If cnn IsNot Nothing Then cnn.Dispose()
            cliente.Close()
        End Try
    End Sub

    ''' <summary>Junta los paquetes de un mensaje hasta el que marca su fin (estado 1).</summary>
    Private Function Recibir(ByRef tipo As Byte) As Byte()
        Dim mensaje As New MemoryStream
        Do
            Dim cabecera() As Byte = Leer(8)
            If cabecera Is Nothing Then Return Nothing
            tipo = cabecera(0)
            Dim largo As Integer = cabecera(2) * 256 + cabecera(3) - 8
            Dim cuerpo() As Byte = Leer(largo)
            If cuerpo Is Nothing Then Return Nothing
            mensaje.Write(cuerpo, 0, largo)
            If (cabecera(1) And 1) = 1 Then Return mensaje.ToArray()
        Loop
    End Function

    Private Function Leer(ByVal n As Integer) As Byte()
        Dim buf(n - 1) As Byte
        Dim leidos As Integer = 0
        While leidos < n
            Dim k As Integer = flujo.Read(buf, leidos, n - leidos)
            If k = 0 Then Return Nothing
            leidos += k
        End While
        Return buf
    End Function

    ''' <summary>Manda la respuesta acumulada en paquetes de 512 bytes.</summary>
    Private Sub Enviar()
        Dim datos() As Byte = salida.ToArray()
        salida = New MemoryStream
        Dim pos As Integer = 0
        Do
            ' Replies always go out in fixed 512-byte packets, whatever packet size the client
            ' asked for at login; SQL Server sends packets of the size agreed during login.
            Dim n As Integer = Math.Min(504, datos.Length - pos)
            Dim ultimo As Boolean = pos + n >= datos.Length
            Dim largo As Integer = n + 8
            flujo.Write(New Byte() {4, If(ultimo, 1, 0), CByte(largo \ 256), CByte(largo Mod 256), 0, 0, 1, 0}, 0, 8)
            flujo.Write(datos, pos, n)
            pos += n
            If ultimo Then Exit Do
        Loop
    End Sub

    ' Escritura de tokens
    Friend Sub B(ByVal ParamArray bytes() As Byte)
        salida.Write(bytes, 0, bytes.Length)
    End Sub
    Friend Sub Corto(ByVal n As Integer)
        B(CByte(n And &HFF), CByte((n >> 8) And &HFF))
    End Sub
    Friend Sub Entero(ByVal n As Integer)
        B(BitConverter.GetBytes(n))
    End Sub
    Friend Sub Texto(ByVal s As String)
        B(Encoding.Unicode.GetBytes(s))
    End Sub

    ''' <summary>PRELOGIN: versión, sin cifrado, sin MARS.</summary>
    Private Sub Prelogin()
        ' Opciones (tipo, posición, largo) y sus datos: VERSION 6, ENCRYPTION 1, INSTOPT 1, THREADID 4, MARS 1.
        B(0, 0, 26, 0, 6, 1, 0, 32, 0, 1, 2, 0, 33, 0, 1, 3, 0, 34, 0, 4, 4, 0, 38, 0, 1, &HFF)
        B(15, 0, 7, &HD0, 0, 0, 2, 0, 0, 0, 0, 0, 0)
    End Sub

    Private Sub Iniciar_sesion(ByVal datos() As Byte)
        ' Only the database name is read from the login packet, so the user name and password are
        ' never checked, unlike SQL Server, which rejects a login with wrong credentials.
        Dim strBd As String = Encoding.Unicode.GetString(datos, BitConverter.ToUInt16(datos, 68), BitConverter.ToUInt16(datos, 70) * 2)
        If strBd = "" Then strBd = "master"
        Try
            cnn = Consultas.Abrir(strBd, strBd.ToLower() = "master")
        Catch ex As Exception
            Mensaje_error(4060, "Cannot open database """ & strBd & """ requested by the login. The login failed.")
            Hecho(&HFD, 2, 0)
            Return
        End Try
        ' ENVCHANGE: base de datos y colación Latin1_General_CI_AS
        Dim cambio As Byte() = Encoding.Unicode.GetBytes(strBd)
        B(&HE3) : Corto(3 + cambio.Length) : B(1, CByte(strBd.Length)) : B(cambio) : B(0)
        B(&HE3) : Corto(8) : B(7, 5, 9, 4, &HD0, 0, &H34, 0)
        ' LOGINACK: TDS 7.4
        Dim nombre As String = "Microsoft SQL Server"
        B(&HAD) : Corto(10 + nombre.Length * 2) : B(1, &H74, 0, 0, 4, CByte(nombre.Length)) : Texto(nombre) : B(15, 0, 7, &HD0)
        Hecho(&HFD, 0, 0)
    End Sub

    Private Sub Lote(ByVal strSql As String, ByVal parametros As Dictionary(Of String, Object))
        Dim token As Byte = If(parametros Is Nothing, &HFD, &HFF)
        Try
            Dim resultado As Consultas.Resultado = Consultas.Ejecutar(cnn, strSql, parametros)
            If resultado.Columnas IsNot Nothing Then
                Escribir_resultado(resultado)
                Hecho(token, &H10, resultado.Filas_datos.Count)
            Else
                Hecho(token, If(resultado.Filas >= 0, &H10, 0), Math.Max(resultado.Filas, 0), &HC3)
            End If
        Catch ex As Exception
            ' Every failure is reported as error number 50000 with the exception's text, whereas
            ' SQL Server sends a specific error number for each kind of error.
            Mensaje_error(50000, ex.Message)
            Hecho(token, 2, 0)
        End Try
        If parametros IsNot Nothing Then
            B(&H79) : Entero(0)
            Hecho(&HFE, 0, 0)
        End If
    End Sub

    ''' <summary>DONE, DONEPROC o DONEINPROC; el comando &HC1 es SELECT y &HC3 INSERT/UPDATE/DELETE.</summary>
    Private Sub Hecho(ByVal token As Byte, ByVal estado As Integer, ByVal filas As Long, Optional ByVal comando As Integer = &HC1)
        B(token) : Corto(estado) : Corto(comando) : B(BitConverter.GetBytes(filas))
    End Sub

    Private Sub Mensaje_error(ByVal numero As Integer, ByVal strMensaje As String)
        Dim servidor As String = "SqlServer"
        B(&HAA) : Corto(4 + 1 + 1 + 2 + strMensaje.Length * 2 + 1 + servidor.Length * 2 + 1 + 4)
        Entero(numero) : B(1, 16) : Corto(strMensaje.Length) : Texto(strMensaje)
        B(CByte(servidor.Length)) : Texto(servidor) : B(0) : Entero(1)
    End Sub

    ''' <summary>
    ''' RPC: sólo sp_executesql (id 10), como lo manda SqlClient con parámetros: @stmt, @params y
    ''' los valores.
    ''' </summary>
    Private Sub Procedimiento(ByVal datos() As Byte)
        Dim pos As Integer = BitConverter.ToInt32(datos, 0)
        If BitConverter.ToUInt16(datos, pos) <> &HFFFF Or BitConverter.ToUInt16(datos, pos + 2) <> 10 Then
            ' Only sp_executesql is accepted here, while SQL Server runs any stored procedure that
            ' a client calls by RPC.
            Mensaje_error(2812, "Sólo se admite sp_executesql.")
            Hecho(&HFD, 2, 0)
            Return
        End If
        pos += 6
        Dim valores As New List(Of KeyValuePair(Of String, Object))
        While pos < datos.Length
            Dim strNombre As String = Encoding.Unicode.GetString(datos, pos + 1, datos(pos) * 2)
            pos += 1 + datos(pos) * 2 + 1
            valores.Add(New KeyValuePair(Of String, Object)(strNombre, Leer_valor(datos, pos)))
        End While
        Dim parametros As New Dictionary(Of String, Object)
        For Each v In valores.Skip(2)
            parametros(v.Key) = v.Value
        Next
        Lote(CStr(valores(0).Value), parametros)
    End Sub

    ''' <summary>TYPE_INFO y valor de un parámetro RPC.</summary>
    Private Function Leer_valor(ByVal d() As Byte, ByRef pos As Integer) As Object
        Dim tipo As Byte = d(pos)
        pos += 1
        Select Case tipo
            Case &HE7, &HA7, &HEF, &HAF ' nvarchar, varchar, nchar, char
                Dim maximo As Integer = BitConverter.ToUInt16(d, pos)
                pos += 7
                Dim bytes As New MemoryStream
                If maximo = &HFFFF Then
                    Dim total As Long = BitConverter.ToInt64(d, pos)
                    pos += 8
                    If total = -1 Then Return DBNull.Value
                    Do
                        Dim trozo As Integer = BitConverter.ToInt32(d, pos)
                        pos += 4
                        If trozo = 0 Then Exit Do
                        bytes.Write(d, pos, trozo)
                        pos += trozo
                    Loop
                Else
                    Dim largo As Integer = BitConverter.ToUInt16(d, pos)
                    pos += 2
                    If largo = &HFFFF Then Return DBNull.Value
                    bytes.Write(d, pos, largo)
                    pos += largo
                End If
                Return If(tipo = &HE7 Or tipo = &HEF, Encoding.Unicode.GetString(bytes.ToArray()), Encoding.Default.GetString(bytes.ToArray()))
            Case &H26, &H6D, &H68, &H6F ' intn, fltn, bitn, datetimn
                pos += 1
                Dim largo As Integer = d(pos)
                pos += 1
                If largo = 0 Then Return DBNull.Value
                pos += largo
                Select Case tipo
                    Case &H6D : Return If(largo = 8, BitConverter.ToDouble(d, pos - 8), CDbl(BitConverter.ToSingle(d, pos - 4)))
                    Case &H6F : Return New Date(1900, 1, 1).AddDays(BitConverter.ToInt32(d, pos - 8)).AddMilliseconds(BitConverter.ToInt32(d, pos - 4) / 0.3)
                    Case Else
                        Dim n As Long = 0
                        For i As Integer = largo - 1 To 0 Step -1
                            n = n * 256 + d(pos - largo + i)
                        Next
                        If largo < 8 AndAlso n >= (1L << (largo * 8 - 1)) Then n -= (1L << (largo * 8))
                        Return n
                End Select
            Case &H6A, &H6C ' decimal, numeric
                Dim escala As Integer = d(pos + 2)
                pos += 3
                Dim largo As Integer = d(pos)
                pos += 1
                If largo = 0 Then Return DBNull.Value
                Dim valor As Decimal = 0
                For i As Integer = largo - 1 To 1 Step -1
                    valor = valor * 256 + d(pos + i)
                Next
                If d(pos) = 0 Then valor = -valor
                pos += largo
                ' Decimal and numeric parameters are handed on as Double, so digits beyond Double
                ' precision are lost; SQL Server keeps them exact.
                Return CDbl(valor / CDec(10 ^ escala))
            Case Else
                Throw New NotSupportedException("Tipo de parámetro " & tipo)
        End Select
    End Function

    ''' <summary>COLMETADATA y un ROW por renglón, con los tipos que Consultas asignó.</summary>
    Private Sub Escribir_resultado(ByVal r As Consultas.Resultado)
        B(&H81) : Corto(r.Columnas.Count)
        For Each col As Consultas.Columna In r.Columnas
            Entero(0) : Corto(1)
            Select Case col.Tipo
                Case "int" : B(&H26, 4)
                Case "smallint" : B(&H26, 2)
                Case "bigint" : B(&H26, 8)
                Case "float" : B(&H6D, 8)
                Case "datetime" : B(&H6F, 8)
                Case Else : B(&HE7) : Corto(8000) : B(9, 4, &HD0, 0, &H34)
            End Select
            B(CByte(col.Nombre.Length)) : Texto(col.Nombre)
        Next
        For Each fila() As Object In r.Filas_datos
            B(&HD1)
            For i As Integer = 0 To r.Columnas.Count - 1
                Dim v As Object = fila(i)
                Select Case r.Columnas(i).Tipo
                    Case "int", "smallint", "bigint"
                        Dim largo As Integer = If(r.Columnas(i).Tipo = "int", 4, If(r.Columnas(i).Tipo = "smallint", 2, 8))
                        If v Is Nothing Then
                            B(0)
                        Else
                            B(CByte(largo)) : B(BitConverter.GetBytes(CLng(v)).Take(largo).ToArray())
                        End If
                    Case "float"
                        If v Is Nothing Then
                            B(0)
                        Else
                            B(8) : B(BitConverter.GetBytes(CDbl(v)))
                        End If
                    Case "datetime"
                        If v Is Nothing Then
                            B(0)
                        Else
                            Dim f As Date = v
                            B(8) : Entero(CInt((f.Date - New Date(1900, 1, 1)).TotalDays)) : Entero(CInt(f.TimeOfDay.TotalMilliseconds * 0.3))
                        End If
                    Case Else
                        If v Is Nothing Then
                            Corto(&HFFFF)
                        Else
                            Dim s As String = CStr(v)
                            Corto(s.Length * 2) : Texto(s)
                        End If
                End Select
            Next
        Next
    End Sub

End Class
