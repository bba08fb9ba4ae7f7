Partial Class FADataset
End Class
