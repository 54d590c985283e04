Imports VALLERIA.HTSCWT
Imports System.Math

Partial Public Class clsHuangLi

#Region "生肖"

#End Region


End Class
