''' <summary>
''' Holds no code; the labels tell how social security and withholding tax follow the monthly
''' income bands of payroll_detail_wht.
''' </summary>
Public Class payroll_detail_social_help

End Class
