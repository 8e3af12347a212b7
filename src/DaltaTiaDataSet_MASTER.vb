Partial Class DaltaTiaDataSet_MASTER
End Class
