' The stand-in's "Family History" service: the contract the client's proxy calls (SOAP 1.1,
' document/literal wrapped, namespace uri:family:geneology) and an in-memory list of people.
Imports System.ServiceModel
Imports System.Xml.Serialization

<XmlType([Namespace]:="uri:family:geneology")>
Public Class Person
    Public Property ID As Integer
    Public Property FirstName As String
    Public Property LastName As String
    Public Property MiddleName As String
    Public Property BirthDate As String
    Public Property DeathDate As String
    Public Property BirthLocation As String
    Public Property DeathLocation As String
End Class

<ServiceContract([Namespace]:="uri:family:geneology", Name:="Family History")>
Public Interface IFamilyHistory
    <OperationContract(Action:="uri:family:geneology/FindPerson")>
    Function FindPerson(firstName As String, lastName As String) As Person()
    <OperationContract(Action:="uri:family:geneology/UpdatePerson")>
    Function UpdatePerson(person As Person) As Integer
End Interface

Public Class FamilyHistory
    Implements IFamilyHistory

    Private ReadOnly people As New Dictionary(Of Integer, Person)

    ' Every person whose names start with the given ones, ignoring case; an empty name matches all.
    Public Function FindPerson(firstName As String, lastName As String) As Person() Implements IFamilyHistory.FindPerson
        SyncLock people
            Return people.Values.Where(Function(p) StartsWith(p.FirstName, firstName) AndAlso StartsWith(p.LastName, lastName)).ToArray()
        End SyncLock
    End Function

    ' A person under an ID this service holds replaces that one; any other is stored under the next free ID.
    Public Function UpdatePerson(person As Person) As Integer Implements IFamilyHistory.UpdatePerson
        SyncLock people
            If Not people.ContainsKey(person.ID) Then person.ID = If(people.Count = 0, 1, people.Keys.Max() + 1)
            people(person.ID) = person
            Return person.ID
        End SyncLock
    End Function

    Private Shared Function StartsWith(name As String, prefix As String) As Boolean
        Return If(name, "").StartsWith(If(prefix, ""), StringComparison.OrdinalIgnoreCase)
    End Function

End Class
