' On load, reads a pipe-separated settings file from the Sett folder under the startup path and
' adds one button per usable line to FlowLayoutPanelOEMControl. Each button shows a name and an
' optional icon, and a click starts a program with the given arguments. Errors while reading the
' file or starting a program are shown in a message box instead of being thrown.
Imports System.IO
Imports System.Windows.Forms
Imports MetroFramework

Public Class FormInfoService


    Public settingsDir As String = Application.StartupPath + "\Sett"
    Public settingsDir1 As String = Application.StartupPath + "\Ui"
    Private Sub Form1_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        GestisciLoadExtraUI()

    End Sub
    Private Sub GestisciLoadExtraUI()
        loadExtraUI(settingsDir + "\sercontoem.xtr", FlowLayoutPanelOEMControl)
    End Sub
    ''' <summary>
    ''' A missing file leaves the container unchanged. An exception part way through ends the
    ''' reading, and buttons already added stay in place.
    ''' </summary>
    Public Sub loadExtraUI(sFile As String, container As FlowLayoutPanel)
        Try
            If File.Exists(sFile) Then
                Using sr As StreamReader = New StreamReader(sFile)
                    While Not sr.EndOfStream
                        Dim sName, sLine, sPath As String
                        Dim oPanel As Panel
                        Dim oBtn As Button
                        sLine = sr.ReadLine()


                        ' Lines without a pipe are skipped. Missing argument or icon fields count as
                        ' empty.
                        If Not sLine.Contains("|") Then
                            Continue While
                        End If

                        ' For example, "Tool|app.exe|-x|C:\i.png" gives the name Tool, the program
                        ' app.exe, the arguments -x and that icon, while "Tool|app.exe" gives
                        ' empty arguments and no icon.
                        Dim s() As String = sLine.Split("|"c)

                        sName = s(0)
                        ' Because the line contains a pipe, the split always gives at least two
                        ' fields, so s(1) exists.
                        Dim exename = s(1)
                        Dim Param = If(s.Length > 2, s(2), "")
                        sPath = If(s.Length > 3, s(3), "")

                        ' Each button sits in its own fixed 105 by 30 panel, so the flow panel
                        ' lays them out as tiles of equal size.
                        oPanel = New Panel With {
                            .Height = 30,
                            .Width = 105,
                                .BackgroundImageLayout = ImageLayout.Center
                            }
                        oBtn = New Button With {
                            .Text = sName,
                            .Dock = DockStyle.Fill,
                            .FlatStyle = FlatStyle.Popup,
                            .BackColor = Color.Transparent,
                            .TextAlign = System.Drawing.ContentAlignment.MiddleRight,
                            .ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
                        }

                        If File.Exists(sPath) Then
                            oBtn.Image = SafeImageFromFile(sPath)
                        End If

                        oPanel.Controls.Add(oBtn)
                        container.Controls.Add(oPanel)

                        ' The lambda captures exename and Param, which are declared inside the
                        ' loop, so each button keeps its own values.
                        AddHandler oBtn.Click, Sub()
                                                   Try
                                                       System.Diagnostics.Process.Start(exename, Param)
                                                   Catch ex As Exception
                                                       MsgBox(ex.Message)
                                                   End Try
                                               End Sub


                    End While

                End Using
            End If

        Catch ex As Exception
            MsgBox(ex.Message)
        End Try

    End Sub
    ''' <summary>
    ''' Returns Nothing when the file is missing. Otherwise the caller gets a Bitmap, and the file
    ''' is not held open.
    ''' </summary>
    Function SafeImageFromFile(path As String) As Image
        If (Not File.Exists(path)) Then
            Return Nothing
        End If
        Dim img As Image
        ' A copy of the image stays valid after the stream closes.
        Using stream As Stream = File.OpenRead(path), letta As Image = Image.FromStream(stream)
            img = New Bitmap(letta)
        End Using
        Return img
    End Function

    Private Sub FlowLayoutPanelOEMControl_Paint(sender As Object, e As PaintEventArgs) Handles FlowLayoutPanelOEMControl.Paint

    End Sub
End Class
