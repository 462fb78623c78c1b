Imports System.Runtime.InteropServices
Imports MetroFramework.Controls

Partial Public Class Form1
    Inherits MetroFramework.Forms.MetroForm

    ''' <summary>
    ''' Writes the grid to a semicolon-separated file in alarmsExport next to the program, then
    ''' opens that folder.
    ''' </summary>
    Public Sub exportDataGridInCsv(dg As RsMetroGrid)

        Dim testata As String = LabelMatricola.Text & " " & LabelSeriesModel.Text

        Dim separatore As String = ";"

        'Costruisco la prima riga contenente le intestazioni
        ' Write the headers.
        Dim cols As New List(Of String)
        For Each item As DataGridViewColumn In dg.Columns
            cols.Add(item.HeaderText)
        Next

        Dim righeInt As String = String.Join(separatore, cols)

        'Costruisco tutte le righe delle variabili
        Dim body As String = ""

        For Each row In dg.Rows

            Dim rowCells As List(Of String) = New List(Of String)
            For Each cell In row.Cells
                ' A value holding the separator, a quote or a line break is quoted, its quotes doubled.
                Dim testo As String = If(IsNothing(cell.Value), "", CStr(cell.Value))
                If testo.IndexOfAny((separatore & """" & vbCrLf).ToCharArray) >= 0 Then testo = """" & testo.Replace("""", """""") & """"
                rowCells.Add(testo)
            Next
            ' Each row starts with a line break, so none follows the last row.
            body += vbCrLf & String.Join(separatore, rowCells)

        Next

        Try
            Dim nome As String = ""
            Dim dataora As DateTime = DateTime.Now

            nome = String.Empty
            ' At 9:05 on 3 January 2024 the parts give "202401030905", so the file is
            ' export202401030905.csv; a second export in the same minute overwrites the first.
            nome &= dataora.Year.ToString
            nome &= dataora.Month.ToString("00")
            nome &= dataora.Day.ToString("00")
            nome &= dataora.Hour.ToString("00")
            nome &= dataora.Minute.ToString("00")

            Dim datatext As String = ""
            ' The same moment gives "3-1-2024 9:5", written as the second line of the file.
            datatext = dataora.Day.ToString & "-" & dataora.Month.ToString & "-" & dataora.Year.ToString & " " & dataora.Hour.ToString & ":" & dataora.Minute.ToString
            Dim dirname As String = Application.StartupPath + "\alarmsExport"
            FunzioniVarie.creaDirectory(dirname)

            Dim writer As System.IO.StreamWriter
            writer = New System.IO.StreamWriter(dirname + "\export" + nome + ".csv")
            writer.Write(testata + vbCrLf + datatext + vbCrLf + righeInt & body)
            writer.Close()

            MsgBox(Language.mui.Get_String_From_Tag("TAG311", "Esportazione avvenuta con successo "))

            ' Reached only after the file has been written and closed.
            Process.Start("explorer.exe", dirname)

        Catch ex As Exception
            MsgBox("Errore export : " & ex.Message)
        End Try

    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
