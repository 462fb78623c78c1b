' Stand-in for the translation database interface GR_muidbinterface (not served by any registry).
' It answers from the translation file that the program's Language module hands it: one
' "TAGnnn=text" line a tag, UTF-8. A missing file or tag gives the caller's default text.
Imports System.Collections.Generic
Imports System.IO

Namespace GR_muidbinterface

    Public Class Interfaccia_dbTraduzioni

        Private ReadOnly traduzioni As New Dictionary(Of String, String)
        ' The designer's own text of each item, the default whatever language was shown before.
        Private Shared ReadOnly originali As New Runtime.CompilerServices.ConditionalWeakTable(Of Object, String)

        Public Sub New(translationFile As String)
            If String.IsNullOrEmpty(translationFile) OrElse Not File.Exists(translationFile) Then Return
            For Each riga In File.ReadAllLines(translationFile, Text.Encoding.UTF8)
                Dim i = riga.IndexOf("="c)
                If i > 0 Then traduzioni(riga.Substring(0, i).Trim()) = riga.Substring(i + 1)
            Next
        End Sub

        Public Function Get_String_From_Tag(tag As String, defaultText As String) As String
            Dim testo As String = Nothing
            If tag IsNot Nothing AndAlso traduzioni.TryGetValue(tag, testo) Then Return testo
            Return defaultText
        End Function

        ''' <summary>Sets the Text of every control, menu item and grid column of the form whose Tag
        ''' names a translated tag; with showTags the tag itself is shown.</summary>
        Public Sub Load_Traduzioni(form As Control, language As String, showTags As Boolean)
            traduci(form, showTags)
        End Sub

        Private Sub traduci(ctrl As Control, showTags As Boolean)
            applica(ctrl, ctrl.Tag, showTags)
            Dim strip = TryCast(ctrl, ToolStrip)
            If strip IsNot Nothing Then
                For Each item As ToolStripItem In strip.Items
                    traduciVoce(item, showTags)
                Next
            End If
            Dim grid = TryCast(ctrl, DataGridView)
            If grid IsNot Nothing Then
                For Each col As DataGridViewColumn In grid.Columns
                    Dim testo = testoPer(col.Tag, originali.GetValue(col, Function(c) col.HeaderText), showTags)
                    If testo IsNot Nothing Then col.HeaderText = testo
                Next
            End If
            For Each figlio As Control In ctrl.Controls
                traduci(figlio, showTags)
            Next
        End Sub

        Private Sub traduciVoce(item As ToolStripItem, showTags As Boolean)
            Dim testo = testoPer(item.Tag, originali.GetValue(item, Function(c) item.Text), showTags)
            If testo IsNot Nothing Then item.Text = testo
            Dim menu = TryCast(item, ToolStripDropDownItem)
            If menu Is Nothing Then Return
            For Each figlio As ToolStripItem In menu.DropDownItems
                traduciVoce(figlio, showTags)
            Next
        End Sub

        Private Sub applica(ctrl As Control, tag As Object, showTags As Boolean)
            Dim testo = testoPer(tag, originali.GetValue(ctrl, Function(c) ctrl.Text), showTags)
            If testo IsNot Nothing Then ctrl.Text = testo
        End Sub

        ''' <summary>The new text for an item tagged "TAGnnn", or Nothing when the tag names no translation.</summary>
        Private Function testoPer(tag As Object, attuale As String, showTags As Boolean) As String
            Dim nome = TryCast(tag, String)
            If nome Is Nothing OrElse Not nome.StartsWith("TAG") Then Return Nothing
            If showTags Then Return nome
            Return Get_String_From_Tag(nome, attuale)
        End Function
    End Class

End Namespace
