''' <summary>
''' Window of an A-Codelock (CodelockDevice): the same 128-byte image with the same code slots as
''' a cPAKL, so it is dialog_cpak; UC_Ami11200 stores its codes as eight digits in four bytes.
''' </summary>
Public Class dialog_cs_pes
    Inherits dialog_cpak

End Class
