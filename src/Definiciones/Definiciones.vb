' Globals that the configuration readers fill and the screens read (action buttons, Esendex account).
Namespace Definiciones
    Public Module Definiciones
        Public vvvAccBtnL1, vvvAccBtnL2, vvvAccBtnL3, vvvAccBtnL4, vvvAccBtnL5 As String
        Public vvvAccBtnT1, vvvAccBtnT2, vvvAccBtnT3, vvvAccBtnT4, vvvAccBtnT5 As String
        Public vvvAccBtnC1, vvvAccBtnC2, vvvAccBtnC3, vvvAccBtnC4, vvvAccBtnC5 As String
        Public vvvNHis, vvvNCat As Boolean
        Public vvvEsendexUser, vvvEsendexPwd, vvvEsendexLicense As String
    End Module
End Namespace
