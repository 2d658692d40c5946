Partial Class DataSetAccountSheet
End Class
