Imports MetroFramework
Imports MetroFramework.Animation
Imports MetroFramework.Components
Imports MetroFramework.Drawing
Imports MetroFramework.Interfaces

Imports System.IO
Public Class Form2

    Public settingsDir As String = System.Windows.Forms.Application.StartupPath & "\Sett"
    Dim x As Integer = 0
    Public settingsDir1 As String = System.Windows.Forms.Application.StartupPath & "\Ui"
    Private Sub Form1_Load(sender As Object, e As EventArgs) Handles Me.Load

        ' The password box stays hidden until the info icon is double-clicked.
        GBPassword.Visible = False
        GestisciLoadExtraUI()
    End Sub

    Private Sub GestisciLoadExtraUI()
        loadExtraUI(settingsDir & "\sercont.xtr", FlowLayoutPanelServiceControl)
    End Sub


    Sub loadExtraUI(ByVal sFile As String, ByVal container As FlowLayoutPanel)
        Try
            ' Without the settings file, no tool buttons are added.
            If (File.Exists(sFile)) Then
                ' Dichiara un'istanza di StreamReader

                Using objReader As System.IO.StreamReader = New System.IO.StreamReader(sFile)
                    ' Continua a leggere fino a quando la fine del file non è stata raggiunta
                    While (objReader.EndOfStream = False)
                        ' Leggi il file riga per riga
                        Dim Sline As String = objReader.ReadLine()
                        If Not Sline.Contains("|") Then
                            Continue While
                        End If
                        ' A line has the form label|program|arguments|icon path, and fields past
                        ' the fourth are ignored. Missing argument or icon fields count as empty.
                        Dim sData As String() = Sline.Split("|"c)
                        Dim sLabel As String = sData(0)
                        Dim sProgram As String = sData(1)
                        Dim sCmd As String = If(sData.Length > 2, sData(2), "")
                        Dim sIcon As String = If(sData.Length > 3, sData(3), "")
                        'Button per start comando
                        Dim CmdPanel As New Panel With {.Height = 30, .Width = 105, .BackgroundImageLayout = ImageLayout.Center}
                        Dim btn As New System.Windows.Forms.Button With {.Text = sLabel, .Dock = DockStyle.Fill, .FlatStyle = FlatStyle.Popup, .BackColor = Color.Transparent, .TextAlign = ContentAlignment.MiddleRight, .ImageAlign = ContentAlignment.MiddleLeft}
                        If System.IO.File.Exists(sIcon) Then
                            btn.Image = SafeImageFromFile(sIcon)
                        End If
                        CmdPanel.Controls.Add(btn)
                        container.Controls.Add(CmdPanel)
                        ' Each button captures the sProgram and sCmd of its own line, because they
                        ' are declared inside the loop. A failed start only shows the message.
                        AddHandler btn.Click, Sub()
                                                  Try
                                                      Process.Start(sProgram, sCmd)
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

    Public Function SafeImageFromFile(ByVal path As String) As Image
        If Not File.Exists(path) Then Return Nothing
        Using stream = File.OpenRead(path)
            Using img = Image.FromStream(stream)
                ' The image is copied into a new Bitmap so that it stays valid after the stream
                ' closes and the icon file is not held open.
                Return New Bitmap(img)
            End Using
        End Using
    End Function

    Private Sub MetroLabelOrologio_Click(sender As Object, e As EventArgs)

    End Sub

    Private Sub PbInfo_DoubleClick(sender As Object, e As EventArgs) Handles PbInfo.DoubleClick
        GBPassword.Visible = True
    End Sub

    Private Sub OK_Click(sender As Object, e As EventArgs) Handles OK.Click
        ' Only the SHA-1 of the password is kept, in the settings.
        If sha1(PasswordTextBox.Text) = My.Settings.ServiceControlPasswordHash Then
            FormInfoService.Show()
            GBPassword.Visible = False

        Else
            MsgBox("Username e/o Password non corretti.", MsgBoxStyle.Critical, Title:="Attenzione")

            ' Failed attempts add up for as long as the form is open, and the third one closes the
            ' form.
            x += 1
            If x = 3 Then
                Me.Close()
            End If
        End If

    End Sub

    Private Sub FlowLayoutPanelServiceControl_Paint(sender As Object, e As PaintEventArgs) Handles FlowLayoutPanelServiceControl.Paint

    End Sub
End Class
