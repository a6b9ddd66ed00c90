' Stand-in for Microsoft.Office.Interop.Excel.Application: an Excel with no window. The ProgId lets
' CreateObject("Excel.Application") make it. A workbook that was shown (Visible = True) and never
' saved is written to <temp folder>/<workbook name>.xlsx at Quit or when the process (or the
' application domain) ends, and that path is printed on standard output.
<ProgId("Excel.Application")>
Public Class Application
    Private Shared ReadOnly Running As New List(Of Application)
    Friend ReadOnly Open As New List(Of Workbook)
    Friend ActiveWorkbook As Workbook

    Shared Sub New()
        AddHandler AppDomain.CurrentDomain.ProcessExit, Sub() QuitAll()
        AddHandler AppDomain.CurrentDomain.DomainUnload, Sub() QuitAll()
    End Sub

    Public Sub New()
        SyncLock Running
            Running.Add(Me)
        End SyncLock
    End Sub

    Public Property Visible As Boolean
    Public Property DisplayAlerts As Boolean
    Public Property WindowState As Object

    Public ReadOnly Property Application As Application
        Get
            Return Me
        End Get
    End Property

    Public ReadOnly Property Workbooks As Workbooks
        Get
            Return New Workbooks(Me)
        End Get
    End Property

    Public ReadOnly Property Sheets As Sheets
        Get
            Return Active().Sheets
        End Get
    End Property

    Public ReadOnly Property Cells As Range
        Get
            Return Active().ActiveSheet.Cells
        End Get
    End Property

    Public ReadOnly Property Selection As Object
        Get
            Return Active().ActiveSheet.Selection
        End Get
    End Property

    Public Sub Quit()
        For Each book In Open.ToArray()
            If Visible AndAlso book.Path Is Nothing Then
                Dim file = System.IO.Path.Combine(System.IO.Path.GetTempPath(), book.Name & ".xlsx")
                book.Write(file)
                Console.WriteLine(file)
            End If
            book.Close(False)
        Next
        SyncLock Running
            Running.Remove(Me)
        End SyncLock
    End Sub

    Private Function Active() As Workbook
        If ActiveWorkbook Is Nothing Then Throw New COMException("No workbook is open.")
        Return ActiveWorkbook
    End Function

    Private Shared Sub QuitAll()
        Dim apps As Application()
        SyncLock Running
            apps = Running.ToArray()
        End SyncLock
        For Each app In apps
            app.Quit()
        Next
    End Sub
End Class
