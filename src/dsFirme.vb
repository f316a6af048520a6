Partial Class dsFirme
Partial Class FirmeDataTable

End Class

End Class
