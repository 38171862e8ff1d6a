' Lists VBCode objects and shows the selected object's public fields in a virtual-mode grid,
' reading and writing them through reflection. Picking an object rebuilds a sorted list of field
' names, and the grid's CellValueNeeded handler maps each row to a field name and its value.
' CellValuePushed parses edits back into the field. The grid's last row is a "Filters" entry that
' opens frmFilters and then passes the object to frmMain.EditClass.
Imports System.Reflection

Public Class frmProperties
    Public DataObjects As List(Of VBCode)
	Public AllowClose As Boolean
    Private PropertyNames As List(Of String)


#Region "Properties"

    ''' <summary>
    ''' Set while UpdateList refills the list box, so any UpdateList call made during that refill
    ''' returns at once.
    ''' </summary>
    Private IgnoreRegresion As Boolean

    Public ReadOnly Property SelectedItem() As VBCode
        Get
            Return DataObjects(lstObjects.SelectedIndex)
        End Get
    End Property

    Private ReadOnly Property PropertiesCount() As Integer
        Get
            ' Counts the public fields of the selected object's runtime type, so something must be
            ' selected.
            Return DataObjects(lstObjects.SelectedIndex).ClassInstance.GetType.GetFields.Length
        End Get
    End Property

#End Region

#Region "Update Methods"

    Public Sub UpdateList()
        If IgnoreRegresion Then Exit Sub
        IgnoreRegresion = True
        lstObjects.Items.Clear()
        For I As Integer = 0 To DataObjects.Count - 1
            ' Each entry is the object's "Name" field as text, or empty when the field is missing.
            lstObjects.Items.Add(ReadValue(I, "Name"))
        Next
        ' Selecting the first entry raises SelectedIndexChanged, which builds the grid rows. This
        ' needs at least one object in DataObjects.
        lstObjects.SelectedIndex = 0
        IgnoreRegresion = False
    End Sub


    Public Sub UpdateRows()
        If PropertiesCount > 0 Then
			PropertyNames = New List(Of String)
			' One row per field plus a final Filters row. For example, 3 fields give 4 rows: rows
			' 0 to 2 are fields and row 3 is Filters.
			dataProperties.RowCount = PropertiesCount + 1

			Dim MyMember As MemberInfo
			For Each MyMember In SelectedItem.ClassInstance.GetType.GetMembers
				If MyMember.MemberType = MemberTypes.Field Then
					PropertyNames.Add(MyMember.Name)
				End If
			Next
			' Sorting fixes the order, so grid row N always shows PropertyNames(N).
			PropertyNames.Sort()
        Else
            dataProperties.RowCount = 1
        End If
    End Sub
#End Region

    Private Sub dataProperties_CellClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dataProperties.CellClick
        ' Only a click on the value cell of the last (Filters) row opens the dialog.
        If e.ColumnIndex = 1 And e.RowIndex = dataProperties.RowCount - 1 Then
			With SelectedItem
				' Loads the object's current filter strings into the dialog so it opens with them.
				frmFilters.cmdProcess.Text = .FilterProcess
				frmFilters.cmdProcessEnd.Text = .FilterProcessEnd
				frmFilters.cmdPixelSet.Text = .FilterSetPixel
				frmFilters.cmdPixelEnd.Text = .FilterEndPixel
			End With
			If frmFilters.ShowDialog() = Windows.Forms.DialogResult.OK Then
				With SelectedItem
					.FilterProcess = frmFilters.cmdProcess.Text
					.FilterProcessEnd = frmFilters.cmdProcessEnd.Text
					.FilterSetPixel = frmFilters.cmdPixelSet.Text
					.FilterEndPixel = frmFilters.cmdPixelEnd.Text
					' The new strings are stored first, and then the object and its code go to
					' frmMain.EditClass.
					frmMain.EditClass(SelectedItem, .ClassCode)
				End With
			End If
		End If
    End Sub

#Region "Data controll"

    'Read table
    Private Sub dataProperties_CellValueNeeded(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellValueEventArgs) Handles dataProperties.CellValueNeeded
        Try
            ' The last row shows "Filters" in the name column and leaves the value column blank.
            If e.RowIndex = dataProperties.RowCount - 1 Then
                If e.ColumnIndex = 0 Then
                    e.Value = "Filters"
                End If
                Exit Sub
            End If

            Select Case e.ColumnIndex
                Case 0 'Name
                    e.Value = PropertyNames(e.RowIndex)
                Case 1 'Value
                    e.Value = ReadValue(PropertyNames(e.RowIndex))
            End Select
        Catch ex As Exception
            ' Any failure, such as a row with no matching name, shows an empty cell instead of
            ' raising.
            e.Value = ""
        End Try
    End Sub

    'Object Fields
    Private Function ReadValue(ByVal Index As Integer, ByVal Name As String) As String
        Try
            Dim MyField As FieldInfo = DataObjects(Index).ClassInstance.GetType.GetField(Name)
            ' The value is converted to String on return. A missing field throws here and yields
            ' "".
            Return MyField.GetValue(DataObjects(Index).ClassInstance)
        Catch ex As Exception
            Return ""
        End Try
    End Function

    Private Function ReadValue(ByVal Name As String) As String
        Return ReadValue(lstObjects.SelectedIndex, Name)
    End Function

    'Write Table
    Private Sub dataProperties_CellValuePushed(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellValueEventArgs) Handles dataProperties.CellValuePushed
        ' Edits to the Filters row are ignored.
        If e.ColumnIndex = 1 And e.RowIndex < dataProperties.RowCount - 1 Then

            Dim MyField As FieldInfo = SelectedItem.ClassInstance.GetType.GetField(PropertyNames(e.RowIndex))

            Dim NewValue As Object
            Try
                ' The parser is chosen by the CLR type name. For example, "42" into an Int32 field
                ' stores 42, while "4.2" throws, shows the message and leaves the field unchanged.
                Select Case MyField.FieldType.Name
                    Case "Decimal"
                        NewValue = Decimal.Parse(e.Value)
                    Case "Boolean"
                        NewValue = Boolean.Parse(e.Value)
                    Case "Double"
                        NewValue = Double.Parse(e.Value)
                    Case "Single"
                        NewValue = Single.Parse(e.Value)
                    Case "Long", "Int64"
                        NewValue = Long.Parse(e.Value)
                    Case "Integer", "Int32"
                        NewValue = Integer.Parse(e.Value)
                    Case "Short", "Int16"
                        NewValue = Short.Parse(e.Value)
                    Case "Byte"
                        NewValue = Byte.Parse(e.Value)
                    Case Else
                        NewValue = e.Value
                End Select

                MyField.SetValue(SelectedItem.ClassInstance, NewValue)

            Catch ex As Exception
                MessageBox.Show("Error, cannot set field: " & Environment.NewLine & ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try
        End If
    End Sub

#End Region

    Private Sub frmProperties_FormClosing(ByVal sender As Object, ByVal e As FormClosingEventArgs) Handles Me.FormClosing
        If Not AllowClose Then
            ' Cancelling and hiding keeps this instance and its state alive for reuse.
            e.Cancel = True
            Me.Hide()
        End If
    End Sub

    Private Sub frmProperties_VisibleChanged(ByVal sender As Object, ByVal e As EventArgs) Handles Me.VisibleChanged
        ' Keeps the main menu's check mark in step with this form's visibility.
        frmMain.mnuProperties.Checked = Me.Visible
    End Sub

    Private Sub lstObjects_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lstObjects.SelectedIndexChanged
		UpdateRows()
		' Repainting makes the grid request cell values again for the newly selected object.
		dataProperties.Refresh()
    End Sub

End Class
