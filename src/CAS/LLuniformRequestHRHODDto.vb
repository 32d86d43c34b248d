Imports System.Collections.Generic

Namespace Cylaza.Mediware.CAS.Domain

    ''' <summary>
    ''' Header of one request; the save writes its fields as one header row and walks UnfrmRqstList,
    ''' which must not be Nothing.
    ''' </summary>
    Public Class LLuniformRequestHRHODhdrDto
        Public Property ReferenceDate As Date
        Public Property Remarks As String
        Public Property UserCode As String
        Public Property WhetherHRorHOD As String
        Public Property UsercodeHRorHOD As String
        Public Property UnfrmRqstList As List(Of LLuniformRequestHRHODdtlDto)
    End Class

    Public Class LLuniformRequestHRHODdtlDto
        ''' <summary>
        ''' Stored as the row's SERIAL.
        ''' </summary>
        Public Property ListOrderSerial As Integer
        Public Property DepartmentCode As String
        Public Property EmployeeCode As String
        Public Property ItemCode As String
        Public Property Qty As Double
        ''' <summary>
        ''' Only rows with EditMode set and RemoveMode clear are stored.
        ''' </summary>
        Public Property EditMode As Boolean
        Public Property RemoveMode As Boolean
    End Class

End Namespace
