' Stand-in de notepad.exe: muestra un archivo de texto en una ventana, sólo para leerlo.
'
' Uso: notepad archivo

Module notepad

    Sub Main(ByVal args() As String)
        Dim frm As New Form With {.Text = args(0) & " - Bloc de notas", .Width = 700, .Height = 500}
        Dim txt As New TextBox With {.Multiline = True, .ReadOnly = True, .ScrollBars = ScrollBars.Both, .Dock = DockStyle.Fill, .WordWrap = False}
        txt.Font = New Drawing.Font(Drawing.FontFamily.GenericMonospace, 9)
        txt.Text = File.ReadAllText(args(0))
        frm.Controls.Add(txt)
        Application.Run(frm)
    End Sub

End Module
