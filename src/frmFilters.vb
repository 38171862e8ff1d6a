' Shows filter code strings sorted by filter type in a dialog. On construction it reads a list of
' Filter objects from Data/Filters.xml beside the executable and fills four lists, one per type.
' The Filters list is shared state: LoadFilters replaces it, UpdateLists reads it and SaveFilters
' writes it back as XML.
Imports System.Xml.Serialization
Imports System.IO

Public Class frmFilters
    ''' <summary>
    ''' Starts empty, so a failed load leaves every list empty; LoadFilters swaps in a new list
    ''' object rather than filling this one.
    ''' </summary>
    Public Filters As New List(Of Filter)

    Private Sub cmdOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdOk.Click
        Me.DialogResult = Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Sub cmdCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancel.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    Public Sub New()
        Me.InitializeComponent()
        ' Loading must run before UpdateLists, because UpdateLists reads Filters.
        Me.LoadFilters(System.IO.Path.Combine(System.IO.Path.GetDirectoryName(Application.ExecutablePath), "Data" & System.IO.Path.DirectorySeparatorChar & "Filters.xml"))
        Me.UpdateLists()
    End Sub

    Public Sub UpdateLists()
        Me.cmdProcess.Items.Clear()
        Me.cmdProcessEnd.Items.Clear()
        Me.cmdPixelSet.Items.Clear()
        Me.cmdPixelEnd.Items.Clear()
        Dim filter As Filter
        For Each filter In Me.Filters
            ' Each filter lands in at most one list. A type outside the four members, such as the
            ' default 0 of a Filter built with no arguments, is skipped.
            Select Case filter.FilterType
                Case Filter.FilterTypes.Process
                    Me.cmdProcess.Items.Add(filter.Code)
                Case Filter.FilterTypes.ProcessEnd
                    Me.cmdProcessEnd.Items.Add(filter.Code)
                Case Filter.FilterTypes.PixelSet
                    Me.cmdPixelSet.Items.Add(filter.Code)
                Case Filter.FilterTypes.PixelEnd
                    Me.cmdPixelEnd.Items.Add(filter.Code)
            End Select
        Next
    End Sub

    Public Function LoadFilters(ByVal FilePath As String) As Boolean
        Dim fs As FileStream = Nothing
        Try
            fs = New FileStream(FilePath, FileMode.Open, FileAccess.Read)
            Dim xml As XmlSerializer = New XmlSerializer(Me.Filters.GetType)
            ' On any failure, control falls through to the function's implicit False return after
            ' the message, and Filters keeps its earlier contents.
            Me.Filters = CType(xml.Deserialize(fs), List(Of Filter))
            Return True
        Catch ex As Exception
            MessageBox.Show("Cannot load filters: " & Environment.NewLine & ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        Finally
            If Not fs Is Nothing Then fs.Dispose()
        End Try
    End Function

    Public Sub SaveFilters(ByVal FilePath As String)
        Dim sw As StreamWriter = Nothing
        Try
            ' FileMode.Create overwrites an existing file; closing the StreamWriter in Finally
            ' also closes this stream.
            Dim fs As New FileStream(FilePath, FileMode.Create)
            sw = New StreamWriter(fs)
            Dim xml As New XmlSerializer(Me.Filters.GetType)
            xml.Serialize(sw, Me.Filters)
        Catch ex As Exception
            MessageBox.Show("Cannot save filters: " & Environment.NewLine & ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        Finally
            If Not sw Is Nothing Then sw.Close()
        End Try
    End Sub
End Class

<Serializable()> _
Public Class Filter

    Enum FilterTypes
        Process = 1
        ProcessEnd = 2
        PixelSet = 3
        PixelEnd = 4
    End Enum

    Public FilterType As FilterTypes
    Public Code As String
    ''' <summary>
    ''' XmlSerializer needs this parameterless constructor and sets the public fields afterwards.
    ''' </summary>
    Sub New()
    End Sub

    Sub New(ByVal Code As String, ByVal FilterType As FilterTypes)
        With Me
            .Code = Code
            .FilterType = FilterType
        End With
    End Sub

End Class
