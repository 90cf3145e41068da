''' <summary>
''' Declares a public class whose body declares no members.
''' </summary>
Public Class Formクリップ指定選択リスト

End Class
