' Stand-in for Windows' WMI (System.Management), which Mono does not implement. It answers
' "SELECT * FROM <class>" in the root\CIMV2 scope with the instances listed in <class>.tsv in the
' folder that the environment variable WMI_DATA names: a header line of property names, then one
' tab-separated line per instance. GetRelated follows the association classes among those files.
Imports System.IO
Imports System.Text.RegularExpressions

Namespace System.Management

    Public Class ManagementObjectSearcher
        Private ReadOnly scope As String
        Private ReadOnly queryString As String

        Public Sub New(ByVal scope As String, ByVal queryString As String)
            Me.scope = scope
            Me.queryString = queryString
        End Sub

        Public Function [Get]() As ManagementObjectCollection
            If Not String.Equals(scope, "root\CIMV2", StringComparison.OrdinalIgnoreCase) Then
                Throw New ManagementException("Invalid namespace")
            End If
            Dim query As Match = Regex.Match(queryString, "^\s*SELECT\s+\*\s+FROM\s+(\w+)\s*$", RegexOptions.IgnoreCase)
            If Not query.Success Then Throw New ManagementException("Invalid query")
            Dim dataFile As String = Path.Combine(DataFolder, query.Groups(1).Value & ".tsv")
            If Not File.Exists(dataFile) Then Throw New ManagementException("Invalid class")
            Return ReadInstances(dataFile)
        End Function

        ' The data files lie in the folder that WMI_DATA names, or else in the current one.
        Friend Shared ReadOnly Property DataFolder As String
            Get
                Return If(Environment.GetEnvironmentVariable("WMI_DATA"), Directory.GetCurrentDirectory())
            End Get
        End Property

        Friend Shared Function ReadInstances(ByVal dataFile As String) As ManagementObjectCollection
            Dim lines() As String = File.ReadAllLines(dataFile)
            Dim names() As String = lines(0).Split(ControlChars.Tab)
            Dim instances As New ManagementObjectCollection
            For Each line As String In lines.Skip(1)
                Dim values() As String = line.Split(ControlChars.Tab)
                Dim instance As New ManagementObject
                For i As Integer = 0 To names.Length - 1
                    instance.properties(names(i)) = values(i)
                Next
                instances.Add(instance)
            Next
            Return instances
        End Function
    End Class

    Public Class ManagementObjectCollection
        Inherits List(Of ManagementObject)
    End Class

    Public Class ManagementObject
        Friend ReadOnly properties As New Dictionary(Of String, Object)(StringComparer.OrdinalIgnoreCase)

        Default Public ReadOnly Property Item(ByVal propertyName As String) As Object
            Get
                If Not properties.ContainsKey(propertyName) Then Throw New ManagementException("Not found")
                Return properties(propertyName)
            End Get
        End Property

        ' An association class is a data file with Antecedent and Dependent columns, each holding
        ' an instance's DeviceID. This returns the instances of relatedClass that any association
        ' links to this instance.
        Public Function GetRelated(ByVal relatedClass As String) As ManagementObjectCollection
            Dim linked As New List(Of Object)
            For Each dataFile As String In Directory.GetFiles(ManagementObjectSearcher.DataFolder, "*.tsv")
                For Each link As ManagementObject In ManagementObjectSearcher.ReadInstances(dataFile)
                    If Not link.properties.ContainsKey("Antecedent") Then Exit For
                    If link("Antecedent") = Me("DeviceID") Then linked.Add(link("Dependent"))
                    If link("Dependent") = Me("DeviceID") Then linked.Add(link("Antecedent"))
                Next
            Next
            Dim related As New ManagementObjectCollection
            related.AddRange(New ManagementObjectSearcher("root\CIMV2", "SELECT * FROM " & relatedClass).Get().Where(Function(instance) linked.Contains(instance("DeviceID"))))
            Return related
        End Function
    End Class

    Public Class ManagementException
        Inherits Exception

        Public Sub New(ByVal message As String)
            MyBase.New(message)
        End Sub
    End Class

End Namespace
