Partial Public MustInherit Class SahipKargoKodu
  'Geriye sahsın kargo kodunu döndürür
  'Shipping Account Number
  Public MustOverride Function getSahipKargoKodu() As String
End Class
