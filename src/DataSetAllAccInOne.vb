Partial Class DataSetAllAccInOne
End Class
