' Wraps the remote shop API's account and invoice endpoints for the EShopApi class, each method
' building its own HttpClient from the class-level baseUrl and tokenModel.token, so both must be
' set before any call. Requests go out as JSON or a query string, and the reply body is
' deserialized into a view model. Write calls count as done only when the reply carries status
' code 200 and an endpoint-specific status title. Because of Option Compare Text, those title
' checks ignore case. Failures are written through LogService.CreatLog with the request serialized
' as context.
Option Compare Text
Imports System.Net.Http
Imports System.Net.Http.Formatting
Imports Newtonsoft.Json
Partial Public Class EShopApi
    Implements IEShopApi
    ''' <summary>
    ''' Returns True only for a 200 reply titled ACCOUNT_MODIFY_DONE, and False for any other reply
    ''' or any exception.
    ''' </summary>
    Public Async Function SetAccountingCodeForUser(user As UserModifyViewModel) As Task(Of Boolean) Implements IEShopApi.SetAccountingCodeForUser

        Try
            Using client = New HttpClient()
                client.BaseAddress = New Uri(baseUrl)
                client.DefaultRequestHeaders.Add("Authorization", "Bearer " & tokenModel.token)
                ' responseV is typed Object, so its later members are late-bound, and the post
                ' result is read synchronously before the body is awaited.
                Dim responseV As Object = client.PostAsJsonAsync("AccountModify/AccountingData", user).Result
                Dim resultInString As String
                Dim result As New ResultViewModel

                resultInString = Await responseV.Content.ReadAsStringAsync()
                result = JsonConvert.DeserializeObject(Of ResultViewModel)(resultInString)
                ' AndAlso stops at a null result, so a body such as the JSON literal null goes
                ' straight to the logging branch; a title of "account_modify_done" also matches
                ' here under text comparison.
                If result IsNot Nothing AndAlso result.statusCode = 200 AndAlso result.statusTitle = "ACCOUNT_MODIFY_DONE" Then
                    Return True
                Else
                    ' With no parsed result, the raw body is logged in place of the description,
                    ' with status code 0 and an empty title.
                    LogService.CreatLog(siteName, False, "EShopApi", "SetAccountingCodeForUser", "", "", If(result Is Nothing, 0, result.statusCode), If(result Is Nothing, "", result.statusTitle), If(result Is Nothing, resultInString, result.description), "", JsonConvert.SerializeObject(user), "")

                End If
            End Using

        Catch ex As Exception
            ' Transport errors and malformed JSON both end up here and are logged with code 0 and
            ' the exception message.
            LogService.CreatLog(siteName, False, "EShopApi", "SetAccountingCodeForUser", "", "", 0, "", ex.Message, "", JsonConvert.SerializeObject(user), "")
        End Try
        Return False
    End Function
    Public Async Function ModifyUserSuspend(model As UserSuspendViewModel) As Task(Of Boolean) Implements IEShopApi.ModifyUserSuspend
        Try
            Using client = New HttpClient()
                client.BaseAddress = New Uri(baseUrl)
                client.DefaultRequestHeaders.Add("Authorization", "Bearer " & tokenModel.token)
                Dim responseV As Object = client.PostAsJsonAsync("AccountModify/Suspend", model).Result
                Dim resultInString As String
                Dim result As New ResultViewModel

                resultInString = Await responseV.Content.ReadAsStringAsync()
                result = JsonConvert.DeserializeObject(Of ResultViewModel)(resultInString)
                ' Swapping a null result for an empty model lets the non-short-circuiting And
                ' below and the logging call read its fields without a null reference.
                If result Is Nothing Then result = New ResultViewModel
                If result IsNot Nothing And result.statusCode = 200 And result.statusTitle = "ACCOUNT_MODIFY_SUSPEND_DONE" Then
                    Return True
                Else
                    LogService.CreatLog(siteName, False, "EShopApi", "ModifyUserSuspend", "", "", result.statusCode, result.statusTitle, result.description, "", JsonConvert.SerializeObject(model), "")

                End If
            End Using

        Catch ex As Exception
            LogService.CreatLog(siteName, False, "EShopApi", "ModifyUserSuspend", "", "", 0, "", ex.Message, "", JsonConvert.SerializeObject(model), "")
        End Try
        Return False
    End Function

    ''' <summary>
    ''' Returns whatever the Account endpoint's body deserializes to, without checking status, or
    ''' the empty model from the start if the call throws.
    ''' </summary>
    Public Async Function GetUserById(id As String) As Task(Of UserViewModel) Implements IEShopApi.GetUserById
        Dim user As New UserViewModel
        Try
            Using client = New HttpClient()
                client.BaseAddress = New Uri(baseUrl)
                client.DefaultRequestHeaders.Add("Authorization", "Bearer " & tokenModel.token)
                Dim responseV As HttpResponseMessage = Await client.GetAsync(String.Format("Account?AccountId={0}", id))
                Dim resultInString As String
                resultInString = Await responseV.Content.ReadAsStringAsync
                ' A body of JSON null makes this Nothing, and that is what the caller gets.
                user = JsonConvert.DeserializeObject(Of UserViewModel)(resultInString)
            End Using
            Return user
        Catch ex As Exception
            ' The raw id is logged as the request context, since there is no model to serialize.
            LogService.CreatLog(siteName, False, "EShopApi", "GetUserById", "", "", 0, "", ex.Message, "", id, "")
        End Try
        Return user
    End Function

    ''' <summary>
    ''' Returns the new account's responseId on success; every failure path ends in an exception
    ''' rather than a return value.
    ''' </summary>
    Public Async Function AddUser(user As AddUserViewModel) As Task(Of String) Implements IEShopApi.AddUser

        Try
            Using client = New HttpClient()
                client.BaseAddress = New Uri(baseUrl)
                client.DefaultRequestHeaders.Add("Authorization", "Bearer " & tokenModel.token)
                Dim responseV As Object = client.PostAsJsonAsync("Account/AddOne", user).Result
                Dim resultInString As String
                Dim result As New ResultViewModel

                resultInString = Await responseV.Content.ReadAsStringAsync()
                result = JsonConvert.DeserializeObject(Of ResultViewModel)(resultInString)
                If result IsNot Nothing AndAlso result.statusCode = 200 AndAlso result.statusTitle = "ACCOUNT_ADD_DONE" Then
                    Return result.responseId 'responseId is the userId
                Else
                    LogService.CreatLog(siteName, False, "EShopApi", "AddUser", "", "", If(result Is Nothing, 0, result.statusCode), If(result Is Nothing, "", result.statusTitle), If(result Is Nothing, resultInString, result.description), "", JsonConvert.SerializeObject(user), "")
                    ' This throw is caught by the Catch below, so a rejected add is logged twice:
                    ' once with the reply's details and once with the exception message.
                    Throw New eShopAddUserExecption(If(result Is Nothing, resultInString, result.description))
                End If
            End Using

        Catch ex As Exception
            LogService.CreatLog(siteName, False, "EShopApi", "AddUser", "", "", 0, "", ex.Message, "", JsonConvert.SerializeObject(user), "")
            ' Rethrowing makes the failure reach the caller instead of falling through to the
            ' empty-string return.
            Throw ex
        End Try
        Return ""
    End Function
    ''' <summary>
    ''' Same flow as ModifyUserSuspend, against Invoice/ModifyDetail, and accepts only the
    ''' INVOICE_MODIFY_DETAIL_DONE title.
    ''' </summary>
    Public Async Function InvoiceDetailModify(invoice As InvoiceModifyViewModel) As Task(Of Boolean) Implements IEShopApi.InvoiceDetailModify
        Try
            Using client = New HttpClient()
                client.BaseAddress = New Uri(baseUrl)
                client.DefaultRequestHeaders.Add("Authorization", "Bearer " & tokenModel.token)
                Dim responseV As Object = client.PostAsJsonAsync("Invoice/ModifyDetail", invoice).Result
                Dim resultInString As String
                Dim result As New ResultViewModel

                resultInString = Await responseV.Content.ReadAsStringAsync()
                result = JsonConvert.DeserializeObject(Of ResultViewModel)(resultInString)
                If result Is Nothing Then result = New ResultViewModel
                If result IsNot Nothing And result.statusCode = 200 And result.statusTitle = "INVOICE_MODIFY_DETAIL_DONE" Then
                    Return True
                Else
                    LogService.CreatLog(siteName, False, "EShopApi", "InvoiceDetailModify", "", "", result.statusCode, result.statusTitle, result.description, "", JsonConvert.SerializeObject(invoice), "")

                End If
            End Using

        Catch ex As Exception
            LogService.CreatLog(siteName, False, "EShopApi", "InvoiceDetailModify", "", "", 0, "", ex.Message, "", JsonConvert.SerializeObject(invoice), "")
        End Try
        ' Reached after a logged rejection or a caught exception, so the caller cannot tell those
        ' two apart.
        Return False
    End Function

End Class
