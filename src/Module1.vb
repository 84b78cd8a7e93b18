''' <summary>
''' Holds five shared form references that any code in the project can read or replace.
''' </summary>
Module Module1

    Public frm1 As Form
    Public frm2 As Form
    Public frm3 As Form
    Public frm4 As Form
    Public frm5 As Form

End Module
