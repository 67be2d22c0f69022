''' <summary>
''' Japanese is 0, English 1, French 2 and Spanish 3, numbered implicitly in order.
''' </summary>
Public Enum LanguageSetting As Integer
    Japanese = 0
    English
    French
    Spanish
End Enum
