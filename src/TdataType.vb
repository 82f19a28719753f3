''' <summary>
''' One data line, e.g. "&lt;FLOAT&gt;SPEED:1:5" gives type "FLOAT", name "SPEED" and value "1:5".
''' </summary>
Public Class TdataType
    Public Property DataType As String
    ' эта строка будет определять описание типа данных #dict, #int, #bool, #float и т.д.
    Public Property DataName As String
    ' эта строка будет определять имя переменной
    Public Property DataValue As String
    ' эта строка будет определять значение переменной

    ' конструктор данного класса
    Sub New(str As String)
        ' до первого ':' идет имя типа данных в '<>'
        ' после первого ":" имя переменной
        ' далее идет значение переменной
        ' найдем ">"
        Dim nomer As Integer = str.IndexOf(">")
        ' символы от начала до ">" вставляем в DataType, заодно убираем "<"
        Dim typeD As String = str.Substring(1, nomer - 1)
        ' остальную строку складываем в элемент до начала тела переменной (поиск ":")
        Dim substr As String = str.Substring(nomer + 1)
        ' делим строку по ":"
        Dim dataD As String() = substr.Split(":"c)
        ' сюда добавляем ДатаНейм
        Dim dataN As String = dataD(0)
        ' теперь собираем последующие элементы в значение переменной
        Dim strB As String = ""
        ' The text is split on every colon, so the pieces after the name are rejoined with ":" to
        ' keep colons inside the value. With no colon the loop never runs and DataValue stays "".
        For ii As Integer = 1 To dataD.Length - 1
            If ii = 1 Then
                strB = strB + dataD(ii)
            Else
                strB = strB + ":" + dataD(ii)
            End If
        Next
        DataType = typeD
        DataName = dataN
        DataValue = strB
    End Sub

End Class
