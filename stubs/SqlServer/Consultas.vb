' Parte SQL del stand-in: traduce el T-SQL que manda el programa a SQLite y arma los resultados con tipos de SQL Server.

Public Module Consultas

    Public Class Columna
        Public Nombre As String
        Public Tipo As String
    End Class

    Public Class Resultado
        Public Columnas As List(Of Columna)
        Public Filas_datos As New List(Of Object())
        Public Filas As Integer = -1
    End Class

    ''' <summary>Bases adjuntadas con sp_attach_db: nombre y archivo de datos.</summary>
    Private ReadOnly adjuntas As New Dictionary(Of String, String)(StringComparer.OrdinalIgnoreCase)
    Private ReadOnly inv As CultureInfo = CultureInfo.InvariantCulture
    Private ReadOnly formatosFecha() As String = {"yyyyMMdd", "yyyyMMdd HH:mm:ss", "yyyy-MM-dd", "yyyy-MM-dd HH:mm:ss", "MMM dd yyyy hh:mm:ss.fff tt", "MMM d yyyy hh:mm:ss.fff tt"}

    Public Function Archivo(ByVal strBd As String) As String
        SyncLock adjuntas
            If adjuntas.ContainsKey(strBd) Then Return adjuntas(strBd)
        End SyncLock
        Return Path.Combine(Servidor.Carpeta, strBd & ".db")
    End Function

    Public Function Abrir(ByVal strBd As String, ByVal crear As Boolean) As SqliteConnection
        Dim strArchivo As String = Archivo(strBd)
        If Not crear And Not File.Exists(strArchivo) Then Throw New FileNotFoundException(strArchivo)
        Dim cnn As New SqliteConnection("Data Source=" & strArchivo & ";Default Timeout=30")
        cnn.Open()
        Return cnn
    End Function

    Public Sub Registrar_funciones()
        SqliteFunction.RegisterFunction(GetType(FuncionLen))
        SqliteFunction.RegisterFunction(GetType(FuncionDay))
        SqliteFunction.RegisterFunction(GetType(FuncionSubstring))
    End Sub

    ''' <summary>Fecha de un valor guardado como texto yyyyMMdd[ HH:mm:ss] u otro formato común.</summary>
    Public Function Fecha(ByVal v As Object) As Object
        If v Is Nothing OrElse IsDBNull(v) Then Return Nothing
        If TypeOf v Is Date Then Return v
        Dim f As Date
        If Date.TryParseExact(Convert.ToString(v, inv).Trim(), formatosFecha, inv, DateTimeStyles.AllowWhiteSpaces, f) Then Return f
        Return Nothing
    End Function

    Private Function Texto_fecha(ByVal f As Date) As String
        Return f.ToString(If(f.TimeOfDay.Ticks = 0, "yyyyMMdd", "yyyyMMdd HH:mm:ss"), inv)
    End Function

    ''' <summary>Ejecuta una instrucción con sus parámetros (Nothing en un lote sin parámetros).</summary>
    Public Function Ejecutar(ByVal cnn As SqliteConnection, ByVal strLote As String, ByVal parametros As Dictionary(Of String, Object)) As Resultado
        Dim strSql As String = strLote.Trim().TrimEnd(";"c).Trim()
        Dim m As Match

        m = Regex.Match(strSql, "^(?:EXEC\s+)?sp_attach_db\s+'([^']*)'\s*,\s*'([^']*)'", RegexOptions.IgnoreCase)
        If m.Success Then
            ' SQL Server en Windows no distingue mayúsculas en la ruta del .mdf.
            Dim strDatos As String = m.Groups(2).Value.Replace("\"c, "/"c)
            Dim strCarpeta As String = Path.GetDirectoryName(strDatos)
            If Directory.Exists(strCarpeta) Then strDatos = If(Directory.GetFiles(strCarpeta).FirstOrDefault(Function(x) String.Equals(x, strDatos, StringComparison.OrdinalIgnoreCase)), strDatos)
            If Not File.Exists(strDatos) Then Throw New FileNotFoundException("No existe " & strDatos)
            SyncLock adjuntas
                adjuntas(m.Groups(1).Value) = strDatos
            End SyncLock
            Return New Resultado
        End If
        m = Regex.Match(strSql, "^(?:EXEC\s+)?sp_detach_db\s+'([^']*)'", RegexOptions.IgnoreCase)
        If m.Success Then
            SqliteConnection.ClearAllPools()
            SyncLock adjuntas
                If Not adjuntas.Remove(m.Groups(1).Value) Then Throw New Exception("La base " & m.Groups(1).Value & " no existe.")
            End SyncLock
            Return New Resultado
        End If
        ' sp_reset_connection does nothing here and returns an empty result, while SQL Server
        ' resets the session state.
        If Regex.IsMatch(strSql, "^(?:EXEC\s+)?sp_reset_connection", RegexOptions.IgnoreCase) Then Return New Resultado
        m = Regex.Match(strSql, "^ALTER\s+TABLE\s+(\w+)\s+ALTER\s+COLUMN\s+(\w+)", RegexOptions.IgnoreCase)
        If m.Success Then
            ' SQLite no limita el largo de los char: basta con que la columna exista.
            Dim existe As Boolean = False
            Using cmd As New SqliteCommand("PRAGMA table_info(" & m.Groups(1).Value & ")", cnn), dr = cmd.ExecuteReader()
                While dr.Read()
                    If String.Equals(dr.GetString(1), m.Groups(2).Value, StringComparison.OrdinalIgnoreCase) Then existe = True
                End While
            End Using
            If Not existe Then Throw New Exception("Invalid column name '" & m.Groups(2).Value & "'.")
            Return New Resultado
        End If
        strSql = Regex.Replace(strSql, "^TRUNCATE\s+TABLE\b", "DELETE FROM", RegexOptions.IgnoreCase)
        If Regex.IsMatch(strSql, "^(CREATE\s+TABLE|ALTER\s+TABLE)", RegexOptions.IgnoreCase) Then
            strSql = Regex.Replace(strSql, "\b(small)?datetime\b", "fecha_text", RegexOptions.IgnoreCase)
        End If
        strSql = Regex.Replace(strSql, "(?<![\w'])N'", "'")
        ' T-SQL convierte el texto a número al compararlo con LEN(...); SQLite no.
        strSql = Regex.Replace(strSql, "(LEN\([^)]*\)\s*(?:=|<>|<=|>=|<|>)\s*)'(\d+)'", "$1$2", RegexOptions.IgnoreCase)

        Using cmd As New SqliteCommand(strSql, cnn)
            If parametros IsNot Nothing Then
                For Each p In parametros
                    cmd.Parameters.AddWithValue(p.Key, If(TypeOf p.Value Is Date, Texto_fecha(p.Value), p.Value))
                Next
            End If
            Using dr As SqliteDataReader = cmd.ExecuteReader()
                Dim r As New Resultado
                If dr.FieldCount = 0 Then
                    dr.Close()
                    r.Filas = dr.RecordsAffected
                    Return r
                End If
                While dr.Read()
                    Dim fila(dr.FieldCount - 1) As Object
                    For i As Integer = 0 To dr.FieldCount - 1
                        Dim v As Object
                        Try
                            v = dr.GetValue(i)
                        Catch ex As FormatException
                            v = dr.GetString(i)
                        End Try
                        fila(i) = If(IsDBNull(v), Nothing, v)
                    Next
                    r.Filas_datos.Add(fila)
                End While
                r.Columnas = New List(Of Columna)
                Dim fechas As HashSet(Of String) = Nothing
                For i As Integer = 0 To dr.FieldCount - 1
                    Dim col As New Columna With {.Nombre = dr.GetName(i), .Tipo = Tipo_columna(dr.GetDataTypeName(i).ToLower())}
                    If col.Tipo = "" Then
                        If fechas Is Nothing Then fechas = Columnas_fecha(cnn)
                        If Regex.Matches(col.Nombre, "\w+").Cast(Of Match)().Any(Function(x) fechas.Contains(x.Value)) Then col.Tipo = "datetime"
                    End If
                    Dim valores = r.Filas_datos.Select(Function(f) f(i)).Where(Function(x) x IsNot Nothing).ToList()
                    If col.Tipo = "" Then
                        Dim primero As Object = valores.FirstOrDefault()
                        ' A column with no declared type takes its type from its first non-null
                        ' value, and one with no values becomes nvarchar. SQL Server types such a
                        ' column from its expression, not from the data.
                        col.Tipo = If(TypeOf primero Is Long Or TypeOf primero Is Integer Or TypeOf primero Is Short, "int", If(TypeOf primero Is Double Or TypeOf primero Is Decimal, "float", "nvarchar"))
                    End If
                    If col.Tipo = "int" AndAlso valores.Any(Function(x) TypeOf x Is Long AndAlso (CLng(x) > Integer.MaxValue Or CLng(x) < Integer.MinValue)) Then col.Tipo = "bigint"
                    For Each fila() As Object In r.Filas_datos
                        If fila(i) IsNot Nothing Then
                            Select Case col.Tipo
                                Case "datetime" : fila(i) = Fecha(fila(i))
                                Case "float" : fila(i) = Convert.ToDouble(fila(i), inv)
                                Case "int", "smallint", "bigint" : fila(i) = Convert.ToInt64(fila(i), inv)
                                Case Else : fila(i) = Convert.ToString(fila(i), inv)
                            End Select
                        End If
                    Next
                    r.Columnas.Add(col)
                Next
                Return r
            End Using
        End Using
    End Function

    Private Function Tipo_columna(ByVal strDecl As String) As String
        If strDecl.Contains("fecha_text") Then Return "datetime"
        If strDecl.StartsWith("smallint") Or strDecl.StartsWith("tinyint") Then Return "smallint"
        If strDecl.Contains("char") Or strDecl.Contains("text") Then Return "nvarchar"
        If strDecl.Contains("int") Then Return "int"
        If Regex.IsMatch(strDecl, "float|real|double|decimal|numeric|money") Then Return "float"
        Return ""
    End Function

    ''' <summary>Nombres de las columnas datetime de todas las tablas.</summary>
    Private Function Columnas_fecha(ByVal cnn As SqliteConnection) As HashSet(Of String)
        Dim fechas As New HashSet(Of String)(StringComparer.OrdinalIgnoreCase)
        Dim tablas As New List(Of String)
        Using cmd As New SqliteCommand("SELECT name FROM sqlite_master WHERE type = 'table'", cnn), dr = cmd.ExecuteReader()
            While dr.Read() : tablas.Add(dr.GetString(0)) : End While
        End Using
        For Each strTabla As String In tablas
            Using cmd As New SqliteCommand("PRAGMA table_info(" & strTabla & ")", cnn), dr = cmd.ExecuteReader()
                While dr.Read()
                    If dr.GetString(2).ToLower().Contains("fecha_text") Then fechas.Add(dr.GetString(1))
                End While
            End Using
        Next
        Return fechas
    End Function

End Module

''' <summary>LEN de T-SQL: largo sin los espacios del final.</summary>
<SqliteFunction(Name:="LEN", Arguments:=1, FuncType:=FunctionType.Scalar)>
Public Class FuncionLen
    Inherits SqliteFunction
    Public Overrides Function Invoke(ByVal args() As Object) As Object
        If IsDBNull(args(0)) Then Return DBNull.Value
        Return Len(RTrim(Convert.ToString(args(0), CultureInfo.InvariantCulture)))
    End Function
End Class

''' <summary>DAY de T-SQL: día del mes de una fecha.</summary>
<SqliteFunction(Name:="DAY", Arguments:=1, FuncType:=FunctionType.Scalar)>
Public Class FuncionDay
    Inherits SqliteFunction
    Public Overrides Function Invoke(ByVal args() As Object) As Object
        Dim f As Object = Consultas.Fecha(args(0))
        ' Text in none of the formatosFecha layouts gives NULL here, whereas SQL Server's DAY
        ' raises a conversion error.
        If f Is Nothing Then Return DBNull.Value
        Return CDate(f).Day
    End Function
End Class

''' <summary>SUBSTRING de T-SQL: desde la posición 1 en adelante.</summary>
<SqliteFunction(Name:="SUBSTRING", Arguments:=3, FuncType:=FunctionType.Scalar)>
Public Class FuncionSubstring
    Inherits SqliteFunction
    Public Overrides Function Invoke(ByVal args() As Object) As Object
        If IsDBNull(args(0)) Then Return DBNull.Value
        ' Mid throws for a start below 1, while T-SQL SUBSTRING accepts it and counts the
        ' positions before 1 against the length.
        Return Mid(Convert.ToString(args(0), CultureInfo.InvariantCulture), CInt(args(1)), CInt(args(2)))
    End Function
End Class
