Partial Public Class clsHuangLi

End Class
