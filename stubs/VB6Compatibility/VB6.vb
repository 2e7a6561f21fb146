' Stands in for Microsoft.VisualBasic.Compatibility.VB6 (FixedLengthString and Support.Format) of the VB6 compatibility library.
Namespace VB6

    ''' <summary>A VB6 String * n: the value is always n characters, padded with spaces or cut.</summary>
    Public Class FixedLengthString
        Private ReadOnly size As Integer
        Private text As String

        Public Sub New(ByVal MaxChars As Integer)
            size = MaxChars
            Value = ""
        End Sub

        Public Property Value() As String
            Get
                Return text
            End Get
            Set(ByVal v As String)
                text = Left(v & Space(size), size)
            End Set
        End Property
    End Class

    Public Module Support
        ''' <summary>VB6's Format. Where .NET's Format differs (the medium date/time names, ">" upper case,
        ''' numbers held in strings) it is done here; the rest is handed on to Strings.Format.</summary>
        Public Function Format(ByVal Expression As Object, Optional ByVal Style As String = "") As String
            Select Case LCase(Style)
                Case "medium date" : Return CDate(Expression).ToString("dd-MMM-yy")
                Case "medium time" : Return CDate(Expression).ToString("hh:mm tt")
                Case ">" : Return UCase(CStr(Expression))
            End Select
            If TypeOf Expression Is String AndAlso IsNumeric(Expression) Then Expression = CDec(Expression)
            Return Strings.Format(Expression, Style)
        End Function
    End Module

End Namespace
