' Stand-ins for the code's hidden strings. Their data is not part of the project, so each returns
' its key as text: Texto(772) gives "772".
Public Module Cadenas
    Public ReadOnly Texto As Func(Of Integer, String) = Function(clave) CStr(clave)
    Public ReadOnly Literal_0052 As Func(Of Integer, String) = Function(clave) CStr(clave)
    Public ReadOnly Literal_005C As Func(Of Integer, String) = Function(clave) CStr(clave)
    Public ReadOnly AAARGHHH As Func(Of Integer, String) = Function(clave) CStr(clave)
End Module

Public Class cFrasesLit
    Public Shared ReadOnly Lit As Func(Of Integer, String) = Function(clave) CStr(clave)
End Class

Namespace frmG
    Public Module c8bc10cb5d25b7161c1a6f181b2f5607a
        Public ReadOnly c2116125bdef47f9f4bdc5304693b00c1 As Func(Of Integer, String) = Function(clave) CStr(clave)
    End Module
End Namespace
