Imports System.IO
Imports System.Net.Sockets
Imports System.Windows.Forms
Imports Xunit

' Starts the service stand-in from stubs/FamilyHistoryService on the client's default address.
Public Class ServiceFixture
    Implements IDisposable

    Private ReadOnly service As Process

    Public Sub New()
        ' The tests run from tests/bin/<Configuration>/net48; the stand-in is built under the same Configuration.
        Dim testFolder As New DirectoryInfo(AppDomain.CurrentDomain.BaseDirectory)
        Dim standIn = Path.Combine(testFolder.Parent.Parent.Parent.Parent.FullName, "stubs", "FamilyHistoryService", "bin", testFolder.Parent.Name, "net10.0", "FamilyHistoryService.dll")
        service = Process.Start(New ProcessStartInfo("dotnet", """" & standIn & """ --urls http://localhost:1065") With {.UseShellExecute = False})
        Dim deadline = DateTime.Now.AddSeconds(30)
        Do
            Try
                Using New TcpClient("localhost", 1065)
                End Using
                Exit Do
            Catch ex As SocketException When DateTime.Now < deadline AndAlso Not service.HasExited
                Threading.Thread.Sleep(200)
            End Try
        Loop
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        service.Kill()
        service.Dispose()
    End Sub

End Class

' What Form1 does, as a user does it, against the stand-in. Each test keeps to people under a
' last name of its own, so that none depends on another's.
Public Class Form1Tests
    Implements IClassFixture(Of ServiceFixture)

    Private boxesClosed As Integer

    ' Form1 as the program opens it; any message box it shows is closed and counted, so that an
    ' error fails the test instead of waiting for a click.
    Private Function OpenForm() As Form1
        Dim form As New Form1()
        form.Show()
        Dim closer As New Timer() With {.Interval = 200}
        AddHandler closer.Tick, Sub()
                                    For Each open In Application.OpenForms.Cast(Of Form)().Where(Function(f) f IsNot form).ToArray()
                                        open.Close()
                                        boxesClosed += 1
                                    Next
                                End Sub
        AddHandler form.Disposed, Sub() closer.Dispose()
        closer.Start()
        Return form
    End Function

    Private Shared Function Seed(lastName As String, firstName As String, Optional middleName As String = "") As Integer
        Return New localhost.FamilyHistory().UpdatePerson(New localhost.Person With {.FirstName = firstName, .MiddleName = middleName, .LastName = lastName, .BirthDate = New Date(1900, 1, 2).ToShortDateString(), .DeathDate = New Date(1970, 3, 4).ToShortDateString()})
    End Function

    Private Shared Sub Search(form As Form1, firstName As String, lastName As String)
        form.firstNameSearch.Text = firstName
        form.lastNameSearch.Text = lastName
        form.search.PerformClick()
    End Sub

    <Fact>
    Public Sub SearchShowsTheFoundPeople()
        Dim last = "Search" & Guid.NewGuid().ToString("N")
        Dim ann = Seed(last, "Ann", "Marie")
        Seed(last, "Bob")
        Using form = OpenForm()
            Search(form, "Ann", last)
            Assert.Equal("Web service found 1 records", form.status.Text)
            Assert.Equal(ann.ToString(), form.personId.Text)
            Assert.Equal({"Ann", "Marie", last}, {form.firstNameTextBox.Text, form.middleNameTextBox.Text, form.lastNameTextBox.Text})
            Assert.Equal(New Date(1900, 1, 2), form.birthDateDateTimePicker.Value.Date)
        End Using
        Assert.Equal(0, boxesClosed)
    End Sub

    <Fact>
    Public Sub SearchWithTheServiceUnreachableShowsAnErrorAndStaysIdle()
        Settings.Default("FamilyHistoryClient_localhost_Family_x0020_History") = "http://localhost:1/CS/Service.asmx"
        Try
            Using form = OpenForm()
                Search(form, "", "")
                Assert.Equal(1, boxesClosed)
                Assert.Equal("Idle", form.status.Text)
            End Using
        Finally
            Settings.Default.Reload()
        End Try
    End Sub

    <Fact>
    Public Sub NavigatorBrowsesTheFoundPeople()
        Dim last = "Browse" & Guid.NewGuid().ToString("N")
        For Each first In {"Ann", "Bob", "Cid"}
            Seed(last, first)
        Next
        Using form = OpenForm()
            ' The navigator's own Add new, before any search, shows a blank person without dates.
            form.bindingNavigatorAddNewItem.PerformClick()
            Assert.Equal({"of 1", "", "False"}, {form.bindingNavigatorCountItem.Text, form.firstNameTextBox.Text, form.deathDateDateTimePicker.Checked.ToString()})
            Search(form, "", last)
            form.bindingNavigatorMoveNextItem.PerformClick()
            Assert.Equal({"2", "of 3", "Bob"}, {form.bindingNavigatorPositionItem.Text, form.bindingNavigatorCountItem.Text, form.firstNameTextBox.Text})
            form.bindingNavigatorMoveLastItem.PerformClick()
            Assert.Equal({"3", "Cid"}, {form.bindingNavigatorPositionItem.Text, form.firstNameTextBox.Text})
            form.bindingNavigatorMovePreviousItem.PerformClick()
            Assert.Equal("Bob", form.firstNameTextBox.Text)
            form.bindingNavigatorMoveFirstItem.PerformClick()
            Assert.Equal({"1", "Ann"}, {form.bindingNavigatorPositionItem.Text, form.firstNameTextBox.Text})
        End Using
    End Sub

    ' Browsing past the end of the next result set used to fail under Mono with "list position".
    <Fact>
    Public Sub SearchAgainAfterBrowsingShowsTheNewResults()
        Dim last = "Again" & Guid.NewGuid().ToString("N")
        Seed(last, "Ann")
        Dim bob = Seed(last, "Bob")
        Using form = OpenForm()
            Search(form, "", last)
            form.bindingNavigatorMoveNextItem.PerformClick()
            Search(form, "Bob", last)
            Assert.Equal("Web service found 1 records", form.status.Text)
            Assert.Equal({"Bob", bob.ToString()}, {form.firstNameTextBox.Text, form.personId.Text})
        End Using
        Assert.Equal(0, boxesClosed)
    End Sub

    ' Add New sends the fields on screen as a new person, even when they came from a found one; a
    ' death-date picker left as it opens gives no death date.
    <Fact>
    Public Sub AddNewStoresTheFieldsAsANewPerson()
        Dim last = "Add" & Guid.NewGuid().ToString("N")
        Dim ann = Seed(last, "Ann")
        Using form = OpenForm()
            form.firstNameTextBox.Text = "Liv"
            form.lastNameTextBox.Text = last
            form.addNew.PerformClick()
            Assert.Null(New localhost.FamilyHistory().FindPerson("Liv", last).Single().DeathDate)
            ' Liv is found after Ann; passing through her unchecked picker and browsing away and back
            ' still leaves her without a death date.
            Search(form, "", last)
            form.bindingNavigatorMoveNextItem.PerformClick()
            Assert.False(form.deathDateDateTimePicker.Checked)
            form.deathDateDateTimePicker.Focus()
            form.deathLocationTextBox.Focus()
            form.bindingNavigatorMovePreviousItem.PerformClick()
            form.bindingNavigatorMoveNextItem.PerformClick()
            Assert.Equal({"Liv", "False"}, {form.firstNameTextBox.Text, form.deathDateDateTimePicker.Checked.ToString()})
            Search(form, "", last)
            form.firstNameTextBox.Text = "Eve"
            form.birthLocationTextBox.Text = "York"
            form.birthDateDateTimePicker.Value = New Date(1901, 5, 6)
            form.addNew.PerformClick()
            Assert.Equal("Update complete", form.status.Text)
            Dim eve = form.personId.Text
            Assert.NotEqual(ann.ToString(), eve)
            Search(form, "Eve", last)
            Assert.Equal({"Web service found 1 records", eve, "York"}, {form.status.Text, form.personId.Text, form.birthLocationTextBox.Text})
            Assert.Equal(New Date(1901, 5, 6), form.birthDateDateTimePicker.Value.Date)
        End Using
        Assert.Equal(0, boxesClosed)
    End Sub

    <Fact>
    Public Sub UpdateChangesThePersonShown()
        Dim last = "Update" & Guid.NewGuid().ToString("N")
        Dim ann = Seed(last, "Ann", "Marie")
        Using form = OpenForm()
            Search(form, "", last)
            form.middleNameTextBox.Text = "Rose"
            form.deathLocationTextBox.Text = "Leeds"
            form.updatePerson.PerformClick()
            Assert.Equal({"Update complete", ann.ToString()}, {form.status.Text, form.personId.Text})
            Search(form, "", last)
            Assert.Equal({"Web service found 1 records", ann.ToString(), "Rose", "Leeds"}, {form.status.Text, form.personId.Text, form.middleNameTextBox.Text, form.deathLocationTextBox.Text})
            Assert.Equal(New Date(1970, 3, 4), form.deathDateDateTimePicker.Value.Date)
        End Using
        Assert.Equal(0, boxesClosed)
    End Sub

    ' The proxy's asynchronous calls and its rule for default credentials.
    <Fact>
    Public Sub ProxyRaisesCompletedEventsAndKeepsItsCredentialRule()
        Dim last = "Proxy" & Guid.NewGuid().ToString("N")
        Dim proxy As New localhost.FamilyHistory()
        Dim added As Integer
        Dim found As localhost.Person() = Nothing
        AddHandler proxy.UpdatePersonCompleted, Sub(sender, e) added = e.Result
        AddHandler proxy.FindPersonCompleted, Sub(sender, e) found = e.Result
        proxy.UpdatePersonAsync(New localhost.Person With {.FirstName = "Ann", .LastName = last})
        Dim deadline = DateTime.Now.AddSeconds(10)
        Do While added = 0 AndAlso DateTime.Now < deadline
            Application.DoEvents()
        Loop
        proxy.FindPersonAsync("", last)
        Do While found Is Nothing AndAlso DateTime.Now < deadline
            Application.DoEvents()
        Loop
        Assert.Equal(added, found.Single().ID)

        ' localhost:1065 counts as local, so a new proxy sends default credentials; they stay on
        ' up to port 5000 and go when the address leaves that range, unless set explicitly.
        Assert.True(proxy.UseDefaultCredentials)
        proxy.Url = "http://localhost:5000/CS/Service.asmx"
        Assert.True(proxy.UseDefaultCredentials)
        proxy.Url = "http://localhost:5001/CS/Service.asmx"
        Assert.False(proxy.UseDefaultCredentials)
        Dim chosen As New localhost.FamilyHistory() With {.UseDefaultCredentials = True}
        chosen.Url = "http://localhost:80/CS/Service.asmx"
        Assert.True(chosen.UseDefaultCredentials)
    End Sub

End Class
