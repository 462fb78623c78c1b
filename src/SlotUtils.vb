' Keeps save slots in a shared collection stored one per line in slots.db, migrating them once
' from app settings.
Imports System.Collections.Specialized
Imports System.IO

Module SlotUtils

    Public saveSlots As New StringCollection

    Dim dbFile As String = Application.StartupPath & "/slots.db"
    Sub checkSlotMigrationFromOldDB()
        If Not File.Exists(dbFile) Then
            ' Null settings become an empty list, so the file still gets created and the migration
            ' won't run again.
            saveSlots = If(My.Settings.Slots, New StringCollection)
            writeSlotsToDB()
            My.Settings.Slots?.Clear()
            My.Settings.Save()
        End If
    End Sub

    Public Sub readSlotsFromDB()
        checkSlotMigrationFromOldDB()
        saveSlots = New StringCollection
        ' Each line of the file becomes one slot, in file order.
        saveSlots.AddRange(File.ReadAllLines(dbFile))
    End Sub
    Public Function writeSlotsToDB() As Boolean
        Dim slots(saveSlots.Count - 1) As String
        saveSlots.CopyTo(slots, 0)
        ' The result is always True.
        If File.Exists(dbFile) Then File.Delete(dbFile)
        File.WriteAllLines(dbFile, slots)
        Return True
    End Function
End Module
