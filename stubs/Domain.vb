' Stand-in for Cylaza.Mediware.CAS.Domain: only the members that the portal calls (see README).

Namespace Domain

    ' Conditions on a table's columns; a call that takes criteria returns only the rows that meet
    ' them, and empty criteria select every row.
    Public Class Criteria
        Private ReadOnly Conditions As New List(Of String)

        Public Sub Clear()
            Conditions.Clear()
        End Sub

        ' The conjunction joins the condition to those before it; a blank one means AND.
        Public Sub Add(ByVal field As String, ByVal [operator] As String, ByVal value As Object, ByVal conjunction As String)
            Dim condition As String = String.Format("[{0}] {1} '{2}'", field, [operator], Convert.ToString(value).Replace("'", "''"))
            If Conditions.Count > 0 Then
                condition = If(conjunction.Trim() = "", "AND", conjunction.Trim()) & " " & condition
            End If
            Conditions.Add(condition)
        End Sub

        Friend ReadOnly Property Filter As String
            Get
                Return String.Join(" ", Conditions)
            End Get
        End Property
    End Class

    Public Class HospitalDto
        Public Property CentralHospital As Boolean
    End Class

    Public Class HospitalSettingsDto
        Public Property WebImagePath As String
    End Class

End Namespace
