' Flattens tag-based markup into 'tag;name;value' strings using regular expressions. getHtbml
' matches each element, adds one record per attribute and one 'value' record for its text, then
' calls itself on any nested markup. It prefixes the returned records with the parent tag, so each
' record carries the path of its enclosing tags.
Option Explicit On
Option Infer Off

Public Class HbmlEngine

 Public Function getHtbml(ByVal htbml As String) As String()

  ' Index 0 is never written; records start at 1, and a recursive caller stops reading at the
  ' first unset slot.
  Dim strRet(500) As String  '値の返却配列
  Dim rxpHtbml As System.Text.RegularExpressions.Regex
  Dim rxpAttrib As System.Text.RegularExpressions.Regex
  Dim mtcTag As System.Text.RegularExpressions.Match
  Dim mtcAttrib As System.Text.RegularExpressions.Match
  Dim strAttribValue As String
  Dim strTagName As String
  Dim strAttribName As String
  Dim strValue As String
  Dim strInnerHtbml As String
  Dim strHtbmlPtrn As String
  Dim strTagPtrn As String
  Dim strCtagPtrn As String
  Dim strInnerHtbmlPtrn As String
  Dim i As Integer
  Dim cnt As Integer

  strTagPtrn = "<\s*(?<1>[^\s<>/]*)(?:\s+(?<2>[^\s<>][^<>]*[^\s<>])|\s*)"
  strInnerHtbmlPtrn = "\s*>\s*(?:(?<4>[^<>]*\S)|(?<4>[^<>]*)(?<3><.*>)[^<>]*)\s*</\s*\1\s*>"
  strCtagPtrn = "\s*/>"

  strHtbmlPtrn = strTagPtrn & "(?:" & strInnerHtbmlPtrn & "|" & strCtagPtrn & ")"
  rxpHtbml = New System.Text.RegularExpressions.Regex(strHtbmlPtrn, _
System.Text.RegularExpressions.RegexOptions.IgnoreCase Or _
System.Text.RegularExpressions.RegexOptions.Compiled)
  rxpAttrib = New System.Text.RegularExpressions.Regex("(?<1>\S+)\s*=\s*(?:""(?<2>[^""]*)""|(?<2>\S+))", _
System.Text.RegularExpressions.RegexOptions.IgnoreCase Or _
System.Text.RegularExpressions.RegexOptions.Compiled)

  mtcTag = rxpHtbml.Match(htbml)
  Do While mtcTag.Success

   strTagName = mtcTag.Groups.Item(1).Value
   mtcAttrib = rxpAttrib.Match(mtcTag.Groups.Item(2).Value)
   strValue = mtcTag.Groups.Item(4).Value
   strInnerHtbml = mtcTag.Groups.Item(3).Value

   Do While mtcAttrib.Success

    cnt += 1
    strAttribName = mtcAttrib.Groups.Item(1).Value
    strAttribValue = mtcAttrib.Groups.Item(2).Value
    strRet(cnt) = strTagName & ";" & strAttribName & ";" & strAttribValue

    mtcAttrib = mtcAttrib.NextMatch
   Loop

   cnt += 1
   strRet(cnt) = strTagName & ";value;" & strValue

   ' Example: '<x><y>v</y></x>' gives 'x;value;' and then, from the nested call, 'x;y;value;v'. An
   ' empty group 3 compares equal to Nothing, so elements without child tags do not recurse.
   If strInnerHtbml <> Nothing Then
    Dim strTmp() As String = getHtbml(strInnerHtbml)
    i = 1
    Do While strTmp(i) <> Nothing
     cnt += 1
     strRet(cnt) = strTagName & ";" & strTmp(i)
     i += 1
    Loop
   End If

   mtcTag = mtcTag.NextMatch
  Loop

  getHtbml = strRet

 End Function

End Class
