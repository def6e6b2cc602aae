' Stand-in for WMI (System.Management), which Mono does not implement. It answers the two
' queries that AutoDetect makes from this machine's files, read under the folder that the
' environment variable WMI_ROOT names (/ when unset).
Imports System.IO

Namespace System.Management
    Public Class ManagementObjectSearcher
        Inherits ComponentModel.Component
        Private ReadOnly Query As String

        ''' <summary>
        ''' The scope argument is ignored in this stub, whereas the System.Management class connects
        ''' to that WMI namespace.
        ''' </summary>
        Public Sub New(ByVal scope As String, ByVal queryString As String)
            Query = queryString
        End Sub

        ''' <summary>Runs "SELECT a,b FROM Class": one row with the selected properties, or none.</summary>
        Public Function [Get]() As List(Of ManagementObject)
            Dim parts = Query.Split(New String() {"SELECT ", " FROM "}, StringSplitOptions.RemoveEmptyEntries)
            Dim row As New Dictionary(Of String, Object)
            Dim rows As New List(Of ManagementObject)
            Select Case parts(1).Trim()
                Case "Win32_ComputerSystemProduct"
                    Dim name = InRoot("sys/class/dmi/id/product_name")
                    Dim serial = InRoot("sys/class/dmi/id/product_serial")
                    If Not File.Exists(name) OrElse Not File.Exists(serial) Then Return rows
                    row("Name") = File.ReadAllText(name).Trim()
                    row("IdentifyingNumber") = File.ReadAllText(serial).Trim()
                Case "Win32_OperatingSystem"
                    For Each line In File.ReadAllLines(InRoot("etc/os-release"))
                        If line.StartsWith("PRETTY_NAME=") Then row("Caption") = line.Substring(12).Trim(""""c)
                    Next
                Case Else
                    Return rows
            End Select
            Dim selected As New Dictionary(Of String, Object)
            For Each column In parts(0).Split(","c)
                selected(column.Trim()) = row(column.Trim())
            Next
            rows.Add(New ManagementObject(selected))
            Return rows
        End Function

        Private Shared Function InRoot(ByVal path As String) As String
            Return System.IO.Path.Combine(If(Environment.GetEnvironmentVariable("WMI_ROOT"), "/"), path)
        End Function
    End Class

    Public Class ManagementObject
        Inherits ComponentModel.Component
        Private ReadOnly Properties As Dictionary(Of String, Object)

        Friend Sub New(ByVal values As Dictionary(Of String, Object))
            Properties = values
        End Sub

        Default Public ReadOnly Property Item(ByVal propertyName As String) As Object
            Get
                Return Properties(propertyName)
            End Get
        End Property
    End Class
End Namespace
