Public Class frmDmrDtmfTbl

End Class
