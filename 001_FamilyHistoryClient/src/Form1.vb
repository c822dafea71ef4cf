Public Class Form1

    ' Event handler for the search button
    Private Sub search_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles search.Click
        SearchPersons()
    End Sub

    ' Event handler for the add new button
    Private Sub addNew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles addNew.Click
        ' Clearing the ID leaves person.ID at its default in SubmitPerson, so the record on screen
        ' is sent as a new person instead of overwriting the one shown.
        personId.Text = String.Empty
        SubmitPerson()
    End Sub

    ' Event handler for the update button
    Private Sub update_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles updatePerson.Click
        ' Keeps the ID currently shown in personId; if that label is empty, the request is built
        ' the same way Add New builds one.
        SubmitPerson()
    End Sub

    ' Helper method that calls the Web service and displays the returned data
    Private Sub SearchPersons()
        ' Let the user know the service has been called
        status.Text = "Calling Web service..."
        ' Refresh the form to render the status message
        Me.Refresh()
        ' Set default status
        Dim state As String = "Idle"

        ' If the call fails, state stays "Idle", and the Finally block shows that rather than a
        ' count.
        Try
            ' Call the Web service to get the matching recordset
            Dim WS As New localhost.FamilyHistory()
            Dim persons As localhost.Person()
            persons = WS.FindPerson(firstNameSearch.Text, lastNameSearch.Text)
            ' Return to the first record, so the position is not past the end of the new records
            personBindingSource.MoveFirst()
            ' Bind the returned records to the form
            personBindingSource.DataSource = persons
            ' Set the final outcome
            state = String.Format("Web service found {0} records", persons.Length)
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Family History", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            ' Set the final status since we are done
            status.Text = state
            ' Refresh the form to render the status message
            Me.Refresh()
        End Try
    End Sub

    ' Helper method that submits a Person to the Web service
    Private Sub SubmitPerson()
        ' Let the user know the service has been called
        status.Text = "Calling Web service..."
        ' Refresh the form to render the status message
        Me.Refresh()

        Try
            ' Get the person object from the UI
            Dim person As New localhost.Person()
            person.FirstName = firstNameTextBox.Text
            person.MiddleName = middleNameTextBox.Text
            person.LastName = lastNameTextBox.Text
            ' The pickers always hold a value, so both dates are always sent, as short date
            ' strings in the current culture.
            person.BirthDate = birthDateDateTimePicker.Value.ToShortDateString()
            person.BirthLocation = birthLocationTextBox.Text
            person.DeathDate = deathDateDateTimePicker.Value.ToShortDateString()
            person.DeathLocation = deathLocationTextBox.Text
            If personId.Text <> String.Empty Then
                person.ID = Convert.ToInt32(personId.Text)
            End If
            ' Call the Web service to update (or add) the record
            Dim WS As New localhost.FamilyHistory()
            ' The returned ID is shown here, so a later Update targets the record just added.
            personId.Text = WS.UpdatePerson(person).ToString()
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Family History", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            ' Set the final status since we are done
            status.Text = "Update complete"
            ' Refresh the form to render the status message
            Me.Refresh()
        End Try
    End Sub

End Class
