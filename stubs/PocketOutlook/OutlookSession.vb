' Stand-in for Microsoft.WindowsMobile.PocketOutlook, the phone SDK's library for the phone's
' Pocket Outlook store, which cannot be had off the phone. It holds only what fMain.vb calls.
' Each folder keeps its items in a text file, one item a line (Appointments.txt, Contacts.txt,
' Tasks.txt), in the folder that POCKETOUTLOOK_STORE names, or the current folder when it is unset.

''' <summary>
''' A session on the Pocket Outlook store, giving its appointment, contact and task folders.
''' </summary>
Public Class OutlookSession
    Public ReadOnly Property Appointments As New Folder("Appointments")
    Public ReadOnly Property Contacts As New Folder("Contacts")
    Public ReadOnly Property Tasks As New Folder("Tasks")
End Class

''' <summary>
''' One folder of the store and its items.
''' </summary>
Public Class Folder
    Public ReadOnly Property Items As ItemCollection

    Friend Sub New(ByVal name As String)
        Items = New ItemCollection(name & ".txt")
    End Sub
End Class

''' <summary>
''' The items of one folder, kept in that folder's file.
''' </summary>
Public Class ItemCollection
    Private ReadOnly _file As String

    Friend Sub New(ByVal fileName As String)
        Dim store As String = Environment.GetEnvironmentVariable("POCKETOUTLOOK_STORE")
        If String.IsNullOrEmpty(store) Then store = Directory.GetCurrentDirectory()
        _file = Path.Combine(store, fileName)
    End Sub

    ' Removes every item of the folder; a file that cannot be written throws.
    Public Sub Clear()
        File.WriteAllText(_file, "")
    End Sub
End Class
