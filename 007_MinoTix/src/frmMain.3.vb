#Region "Imports"

Imports NCTAUDIOINFORMATION2Lib
Imports NCTAUDIOFILE2Lib
Imports PrireTec
Imports NCTAUDIOPLAYER2Lib
Imports NCTAUDIORECORD2Lib
Imports NCTWMAFILE2Lib

#End Region

Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

#Region "Windows Form Designer generated code "

#End Region

End Class
