Partial Public Class Class_Aggiornamenti

  ' The command names that pick the message set and the install type.
  Friend Const ButtonIDGPA_StrucTrun As String = "STRUCTRUN"
  Friend Const ButtonIDGPA_MONORUN As String = "MONORUN"

  ' The labels of the version notice.
  Friend Const CKN_Versione As String = "Version: "
  Friend Const CKN_Nuovaversione As String = "New version: "
  Friend Const CKN_LicScad As String = "Licence expiry: "
  Friend Const CKN_Note As String = " "

  ' The separator of the arguments the updater reads (Upd splits its command line at "|").
  Friend Const SeparatoreArgomenti As String = "|"

End Class
