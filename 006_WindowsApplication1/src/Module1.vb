''' <summary>
''' Shared global state: an options array, the folder paths built by Form3's setPaths, and a
''' connection-string password fragment.
''' </summary>
Module Module1
    Public pubOptions(20) As Object
    Public pubpathtoCE As String
    Public pubpathtoLite As String
    Public pubTrainMode As String = ""
    Public count As Integer
    Public pubConnectwithPassword = ";password=YOUR_PASSWORD;"
    Public options(20) As Byte
    Public pubUpdateCEPath As String
    Public pubrootpathCE As String
    Public pubrootpathLite As String

End Module
