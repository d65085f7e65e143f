Imports QCRMBase.basBase
Imports QCRMPub.basQCRMPub
Imports Declaration = QCRMDBDAL.Declaration

Partial Public Class frmQCF220
    Inherits QCRMBase.frmBase

End Class
