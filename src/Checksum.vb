Imports System.IO

Public Module Checksum
    Public echo As Boolean = False 'eco il risultato della funzione?
    Public Function checkaChecksum(fileName As String, goodChecksum As String) As Boolean
        'controlla che il file selezionato abbia lo stesso checksum del selezionato

        Try
            Dim bytes As Byte() = File.ReadAllBytes(fileName)
            ' The byte sum is kept in 32 bits, so a large file wraps around instead of overflowing.
            Dim sum As Long = 0
            For Each b As Byte In bytes
                sum = (sum + b) And &HFFFFFFFFL
            Next
            Dim fileChecksum As String = Hex(sum)


            ' The expected value is parsed as hex and printed again, so "000001AF" and "1af" both
            ' match Hex(431). Text that isn't hex throws and gives False.
            If fileChecksum = Hex(Convert.ToInt32(goodChecksum, 16)) Then
                'Testo che i due checksum siano uguali. Se sono uguali ok valido le modifiche
                Return True
            End If

        Catch ex As Exception
            aggiornaLog(ex)
        End Try

        Return False
    End Function

    Public Function getChecksum(fileName As String) As String
        'Legge il checksum del file e lo ritorna

        Try
            Dim bytes As Byte() = File.ReadAllBytes(fileName)
            Dim sum As Long = 0
            For Each b As Byte In bytes
                sum = (sum + b) And &HFFFFFFFFL
            Next
            Dim fileChecksum As String = Hex(sum)

            'Add leading 0 if numbers are less then 8
            While fileChecksum.Length < 8
                fileChecksum = "0" & fileChecksum
            End While

            Return fileChecksum
        Catch ex As Exception
            aggiornaLog(ex)
        End Try

        Return ""
    End Function

    Private Sub aggiornaLog(ex As Exception)
        Try
            ' Errors are shown only when echo is set. Otherwise failures just return False or "".
            If echo Then
                MessageBox.Show(ex.Message)
            End If
        Catch ex2 As Exception
            MessageBox.Show(ex2.ToString)
        End Try
    End Sub

End Module
