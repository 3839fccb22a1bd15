''' <summary>
''' 공용 변수 (frmLogin 이 Imports 한다). 지금은 쓰는 줄이 없어 비어 있다:
''' COMNAME, COMIP, BasePath 는 pelnodexModCommon.modCommon 에 있다.
''' </summary>
Public Module ClickTalkVar
End Module
