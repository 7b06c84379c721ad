Partial Public MustInherit Class SahipOdemeKodu
  'Geriye sahsın ödeme kodunu döndürür
  Public MustOverride Function getSahipOdemeKodu() As String
End Class
