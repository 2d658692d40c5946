Partial Class DataSetCCView
End Class
