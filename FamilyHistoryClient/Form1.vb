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

    ' Event handler for a change of the record shown: the death-date picker is checked only for a
    ' person with a death date
    Private Sub personBindingSource_CurrentChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles personBindingSource.CurrentChanged
        deathDateDateTimePicker.Checked = Not String.IsNullOrEmpty(TryCast(personBindingSource.Current, localhost.Person)?.DeathDate)
    End Sub

    ' Event handler for leaving the death-date picker: its binding has just copied the date it shows
    ' to the record shown, which keeps no death date while the picker is unchecked
    Private Sub deathDateDateTimePicker_Validated(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles deathDateDateTimePicker.Validated
        Dim person As localhost.Person = TryCast(personBindingSource.Current, localhost.Person)
        If person IsNot Nothing AndAlso Not deathDateDateTimePicker.Checked Then
            person.DeathDate = Nothing
        End If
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
        ' Set default status
        Dim state As String = "Idle"

        Try
            ' Get the person object from the UI
            Dim person As New localhost.Person()
            person.FirstName = firstNameTextBox.Text
            person.MiddleName = middleNameTextBox.Text
            person.LastName = lastNameTextBox.Text
            ' The dates are sent as short date strings in the current culture; the death date only
            ' when its picker is checked, so a living person is stored without one.
            person.BirthDate = birthDateDateTimePicker.Value.ToShortDateString()
            person.BirthLocation = birthLocationTextBox.Text
            If deathDateDateTimePicker.Checked Then
                person.DeathDate = deathDateDateTimePicker.Value.ToShortDateString()
            End If
            person.DeathLocation = deathLocationTextBox.Text
            If personId.Text <> String.Empty Then
                person.ID = Convert.ToInt32(personId.Text)
            End If
            ' Call the Web service to update (or add) the record
            Dim WS As New localhost.FamilyHistory()
            ' The returned ID is shown here, so a later Update targets the record just added.
            personId.Text = WS.UpdatePerson(person).ToString()
            ' Set the final outcome
            state = "Update complete"
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Family History", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            ' Set the final status since we are done
            status.Text = state
            ' Refresh the form to render the status message
            Me.Refresh()
        End Try
    End Sub

End Class
