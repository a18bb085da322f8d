' Declares one class whose body defines no members.
Imports System.Linq.Expressions

Public Class Form_ocorrencia_portaria_morador

End Class
