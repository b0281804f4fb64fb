Partial Class dsAppSafetyHistory
End Class
