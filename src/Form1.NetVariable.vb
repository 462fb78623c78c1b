' Binds one value, identified by an ID and an address, to a WinForms control and draws incoming
' raw strings on that control according to a type tag. The constructor prepares everything
' `setValue` relies on later: it rewrites the multiplier string to the local decimal separator,
' reads the offset, takes progress-bar limits from `extra` and sets the control's initial state.
' `setValue` adds the offset, divides by the multiplier and writes text, a progress value or
' radio-button checks. `setIndefinite` calls `setValue` with no value to show the unknown state.
Partial Public Class Form1
    Inherits MetroFramework.Forms.MetroForm

    Class NetVariable
        Dim control As System.Windows.Forms.Control
        ''' <summary>
        ''' Starts as "0" rather than Nothing, so the first `setIndefinite` call gets past its
        ''' Nothing check.
        ''' </summary>
        Dim curr_val As Object = "0"
        Public unique_id As Integer = -1
        Public Name As Object,
            Address As Integer,
            ID As Long,
            Type As String,
            molt As New moltiplicatore With {.ch = 1, .precisione = -1},
            limits() As ULong = {0, ULong.MaxValue},
            extra As String = "",
            offset As Decimal = 0,
            sAtString As KeyValuePair(Of String, String) = Nothing
        Public Sub New(_uuid As Long, nome As Object, addr As Integer, ctrl As Control, typ As String, mlt As String, _xtra As String, Optional _offset As String = "0", Optional _atStr As KeyValuePair(Of String, String) = Nothing)
            unique_id = rnd.Next

            ID = _uuid
            Address = addr
            control = ctrl
            Type = typ
            Name = nome
            ' Both '.' and ',' become the current culture's separator, so "0.1" and "0,1" parse
            ' the same; an empty string then falls back to a factor of "1".
            mlt = mlt.Replace(".", getseparator()).Replace(",", getseparator())
            If mlt.Length = 0 Then
                mlt = "1"
            End If
            extra = _xtra
            ' A non-numeric offset is ignored and the offset stays 0.
            If IsNumeric(_offset) Then
                offset = _offset
            End If

            ' For progress bars, extra holds "min&max", e.g. "0&100" gives limits {0, 100}; without
            ' that pair the bar takes the Integer range. Otherwise the full ULong range stays.
            If Type = "prg" Then
                Dim minMax() As String = extra.Split("&")
                If Not IsNothing(minMax) AndAlso minMax.Length > 1 AndAlso IsNumeric(minMax(0)) AndAlso IsNumeric(minMax(1)) Then limits = {minMax(0), minMax(1)} Else limits = {0, Integer.MaxValue}
            End If
            molt = getMultiplier(mlt)
            sAtString = _atStr
            If Not IsNothing(control) Then
                ' The "usb", "0" and "combo" types need no setup. Radio buttons stay disabled
                ' until the first real value arrives, and text controls show "?" until then.
                Select Case Type
                    Case "usb"
                    Case "0"
                    Case "combo"
                    Case "prg"
                        Dim progr As ProgressBar = control
                        progr.Minimum = limits(0)
                        progr.Maximum = limits(1)
                    Case "bool", "inverse-bool"
                        Dim rdb As RadioButton = control
                        rdb.Enabled = False
                    Case Else
                        control.Text = "?"
                End Select
            End If
        End Sub

        ''' <summary>
        ''' Recolours the parent and toggles a "_cursor" control found under it. Any exception, such
        ''' as a Nothing control, is logged and not thrown.
        ''' </summary>
        Public Sub setCursor(show As Boolean)
            Try
                control.Parent.ForeColor = IIf(show, Color.GreenYellow, Color.Black)
                Dim cursorCtrl As Object = findControl(control.Parent, "_cursor", True)
                If Not IsNothing(cursorCtrl) Then cursorCtrl.visible = show
            Catch ex As Exception
                AggiornaLog(ex)
            End Try
        End Sub
        ''' <summary>
        ''' Formats 1.5 in the current culture and takes the character at index 1, which is "." for
        ''' "1.5" and "," for "1,5".
        ''' </summary>
        Public Function getseparator() As String
            Dim number As Double = 1.5
            Return number.ToString().Substring(1, 1)
        End Function

        Friend ReadOnly Property isVisible() As Boolean
            Get
                Return Not IsNothing(control) AndAlso ControlReallyVisible(control.Parent)
            End Get
        End Property
        Friend ReadOnly Property getControl() As Control
            Get
                Return control
            End Get
        End Property

        Public Sub setIndefinite()
            If Not IsNothing(curr_val) Then
                setValue(Nothing, True)
            End If
        End Sub
        ''' <summary>
        ''' Nothing or "" forces the indefinite state with a decoded value of 0. Numeric input is
        ''' decoded from the unclamped number plus the offset, while `raw_val` itself is clamped to
        ''' `limits` and used for the progress value and the label lookup. With limits {0, 100}, for
        ''' example, "250" puts the bar at 100, but decoding starts from 250 + offset. Non-numeric
        ''' text passes through undecoded.
        ''' </summary>
        Public Sub setValue(raw_val As String, Optional indefinite As Boolean = False)
            If IsNothing(control) Then Exit Sub
            Dim Current_decoded As String = raw_val
            Dim raw_tovar As Decimal
            If IsNothing(raw_val) OrElse raw_val = "" Then
                indefinite = True
                Current_decoded = 0
            Else
                If IsNumeric(raw_val) Then
                    raw_tovar = Convert.ToDecimal(raw_val)
                    If CDbl(formatSeparator(raw_val)) < limits(0) Then raw_val = limits(0)
                    If CDbl(formatSeparator(raw_val)) > limits(1) Then raw_val = limits(1)

                    raw_tovar += offset
                    Current_decoded = Form1.dividiPerMoltiplicatore(raw_tovar, molt)
                End If

            End If

            curr_val = Current_decoded
            Select Case Type
                Case "usb", "combo"
                    ' `extra` holds "key=label" pairs joined by "&". The label whose key equals
                    ' the clamped raw value is shown, and with no match the text stays unchanged.
                    Dim varVals() As String = extra.Split("&")
                    For i = 0 To varVals.Length - 1
                        Dim valNum() As String = varVals(i).Split("=")
                        If valNum(0) = raw_val Then
                            control.Text = varVals(i).Split("=")(1)
                        End If
                    Next
                Case "prg"
                    Dim prg As ProgressBar = control

                    prg.Style = IIf(indefinite, ProgressBarStyle.Marquee, ProgressBarStyle.Continuous)
                    If Not indefinite Then
                        prg.Value = raw_val
                    End If

                Case "bool", "inverse-bool"
                    Dim rdb As RadioButton = control
                    ' The decoded string is converted to Boolean here, and the "inverse-" types
                    ' flip the result.
                    Dim isChecked As Boolean = Current_decoded
                    If Type.Contains("inverse-") Then
                        isChecked = Not isChecked
                    End If

                    rdb.Enabled = Not indefinite
                    rdb.Checked = IIf(indefinite, False, isChecked)

                Case "multibool", "inverse-multibool"
                    Dim varVals() As String = extra.Split("&")
                    For i = 0 To varVals.Length - 1
                        Dim gBool As Byte = 1
                        If Type.Contains("inverse-") Then gBool = 0
                        Dim radVals() As String = varVals(i).Split("=")
                        If radVals.Length < 2 Then Continue For
                        ' Each pair's key is a bit index, and radio button "i_value" is checked
                        ' when that bit equals `gBool`. For example, a decoded value of 5 with the
                        ' pair "2=x" gives (5 >> 2) And 1 = 1, so button 0 is checked unless the
                        ' type is inverse.
                        Dim rdbtn As RadioButton = findControl(control, i & "_value", False)

                        If Not IsNothing(rdbtn) Then
                            rdbtn.Checked = (CLng(Current_decoded) >> CInt(radVals(0)) And 1) = gBool
                        End If
                    Next
                Case Else
                    ' The control shows "?" while the value is indefinite, and the decoded text
                    ' otherwise.
                    control.Text = IIf(indefinite, "?", Current_decoded)

            End Select

        End Sub
    End Class
    ''' <summary>A row's multiplier: the factor (ch) and the decimal places shown (precisione, -1 when unset).</summary>
    Public Structure moltiplicatore
        Public ch As Decimal
        Public precisione As Integer
    End Structure

End Class
