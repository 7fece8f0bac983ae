' Turns text typed into a person or goods lookup into an integer code, chosen by a prefix
' character; if conversion fails, Value keeps its previous content.
Option Compare Text

Public Class CustomizerMNG

    Public Shared Sub PersonLookUpPreFixDetected(PreFix As String, TextEntered As String, ByRef Value As Integer)
        Try
            Select Case PreFix
                Case "-"
                    Try
                        ' A "-" takes the text as a number and returns the account code of the
                        ' PersonAccount built from it.
                        Value = (New PersonAccount(0, CInt(TextEntered), False)).AccountCode
                    Catch ex As Exception

                    End Try

                Case "+"
                    Value = CInt(TextEntered)
            End Select
        Catch ex As Exception

        End Try
    End Sub

    Public Shared Sub GoodsLookUpPreFixDetected(PreFix As String, TextEntered As String, ByRef Value As Integer)
        Try

            Select Case PreFix
                Case "-"
                    Try
                        Value = (New GoodCls(TextEntered, "")).SysCode
                    Catch ex As Exception

                    End Try

                Case "+"
                    Value = CInt(TextEntered)
                ' "*" differs from "-" only in passing 0 rather than an empty string to GoodCls.
                Case "*"
                    Value = (New GoodCls(TextEntered, 0)).SysCode
            End Select
        Catch ex As Exception

        End Try
    End Sub

End Class
