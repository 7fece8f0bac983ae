Partial Class TreeListLayoutManagerCTRL

End Class
