Partial Class ThisAddIn

End Class
