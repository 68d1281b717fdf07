' Declares the Dlg印刷_日常業務_FAX連絡票 class; it defines no members here.
Imports FCLib.cAdoWrapper

Public Class Dlg印刷_日常業務_FAX連絡票

End Class
