' Option Compare Text makes the string = comparisons against statusTitle below case-insensitive.
' The code calls a remote REST service's TemporaryGroup endpoints using baseUrl and the bearer
' token in tokenModel, which are shared state set outside these methods. Each call creates and
' disposes its own HttpClient, sends a GET or a JSON POST, and deserializes the JSON reply with
' Newtonsoft. A write succeeds only when the reply body has statusCode 200 and the endpoint's
' exact statusTitle. Failures are recorded through LogService. Exceptions are logged and rethrown,
' except in the goods-list fetch, which logs them and returns its list instead.
Option Compare Text
Imports System.Net.Http
Imports BelroroSetting
Partial Public Class EShopApi
    Implements IEShopApi

#Region "TemporaryGroup"
    ''' <summary>
    ''' The HTTP status is not checked, so whatever JSON comes back from TemporaryGroup?id= is
    ''' mapped onto the view model. The pre-built instance is replaced by the deserialized value.
    ''' </summary>
    Public Async Function GetTemporaryGroup(id As Integer) As Task(Of TemporaryGroupViewModel) Implements IEShopApi.GetTemporaryGroup
        Dim outPut As New TemporaryGroupViewModel
        Try
            Using Client = New System.Net.Http.HttpClient
                Client.BaseAddress = New Uri(baseUrl)
                ' The token is read on every call, so a token refreshed in tokenModel takes effect
                ' on the next request. If tokenModel is Nothing, the resulting exception goes to
                ' the catch block below.
                Client.DefaultRequestHeaders.Add("Authorization", "Bearer " + tokenModel.token)
                Dim response = Await Client.GetAsync(String.Format("TemporaryGroup?id={0}", id))
                Dim content = Await response.Content.ReadAsStringAsync()
                outPut = Newtonsoft.Json.JsonConvert.DeserializeObject(Of TemporaryGroupViewModel)(content)
            End Using
            Return outPut
        Catch ex As Exception
            LogService.CreatLog(siteName, False, "EShopApi", "GetTemporaryGroup", "", "", 0, "", ex.Message, "", id, "")
            Throw ex
        End Try
    End Function

    ''' <summary>
    ''' Success depends only on the reply body, not on the HTTP status. For example, a body with
    ''' statusCode 200 but statusTitle "OTHER" is logged and returns False.
    ''' </summary>
    Public Async Function RemoveTemporaryGroup(id As Integer) As Task(Of Boolean) Implements IEShopApi.RemoveTemporaryGroup
        Try
            Using Client = New System.Net.Http.HttpClient
                Client.BaseAddress = New Uri(baseUrl)
                Client.DefaultRequestHeaders.Add("Authorization", "Bearer " + tokenModel.token)
                ' responseMessage is typed Object, so the later Content.ReadAsStringAsync call is
                ' bound at run time.
                Dim responseMessage As Object = Client.PostAsJsonAsync("TemporaryGroup/Remove", New TemporaryGroupDeleteViewModel With {
                    .TemporaryGroupId = id}).Result
                Dim result = New ResultViewModel
                Dim resultjson = Await responseMessage.Content.ReadAsStringAsync()
                result = Newtonsoft.Json.JsonConvert.DeserializeObject(Of ResultViewModel)(resultjson)
                If result IsNot Nothing AndAlso result.statusCode = 200 AndAlso result.statusTitle = "TEMPORARY_GROUP_REMOVE_DONE" Then
                    Return True
                Else
                    ' When the body did not deserialize, empty values are logged in place of the
                    ' server's code, title and description.
                    LogService.CreatLog(siteName, False, "EShopApi", "RemoveTemporaryGroup", "", "", If(result Is Nothing, Nothing, result.statusCode), If(result Is Nothing, Nothing, result.statusTitle), If(result Is Nothing, Nothing, result.description), "", Newtonsoft.Json.JsonConvert.SerializeObject(id), "")
                    Return False
                End If
            End Using
        Catch ex As Exception
            LogService.CreatLog(siteName, False, "EShopApi", "RemoveTemporaryGroup", "", "", 0, "", ex.Message, "", Newtonsoft.Json.JsonConvert.SerializeObject(id), "")
            Throw ex
        End Try
    End Function

    ''' <summary>
    ''' Unlike Remove, this method checks the HTTP status first. A non-2xx reply throws with its
    ''' ReasonPhrase, which the catch block logs and rethrows. A 2xx reply with a mismatched body
    ''' returns False.
    ''' </summary>
    Public Async Function ModifyTemporaryGroup(data As TemporaryGroupViewModel) As Task(Of Boolean) Implements IEShopApi.ModifyTemporaryGroup
        Try
            Using Client = New System.Net.Http.HttpClient
                Client.BaseAddress = New Uri(baseUrl)
                Client.DefaultRequestHeaders.Add("Authorization", "Bearer " + tokenModel.token)
                Dim responseMessage = Client.PostAsJsonAsync("TemporaryGroup/Modify", data).Result
                If responseMessage.IsSuccessStatusCode Then
                    Dim result = New ResultViewModel
                    Dim resultjson = Await responseMessage.Content.ReadAsStringAsync()
                    result = Newtonsoft.Json.JsonConvert.DeserializeObject(Of ResultViewModel)(resultjson)
                    ' Replacing a missing body with an empty model lets the comparison and the log
                    ' read its fields. The empty model never matches the expected title, so the
                    ' method returns False.
                    If result Is Nothing Then result = New ResultViewModel
                    If result IsNot Nothing And result.statusCode = 200 And result.statusTitle = "TEMPORARY_GROUP_MODIFY_DONE" Then
                        Return True
                    Else
                        LogService.CreatLog(siteName, False, "EShopApi", "ModifyTemporaryGroup", "", "", result.statusCode, result.statusTitle, result.description, "", Newtonsoft.Json.JsonConvert.SerializeObject(data), "")
                        Return False
                    End If
                Else
                    Throw New Exception(String.Format("{0}", responseMessage.ReasonPhrase))
                End If
            End Using
        Catch ex As Exception
            LogService.CreatLog(siteName, False, "EShopApi", "ModifyTemporaryGroup", "", "", 0, "", ex.Message, "", Newtonsoft.Json.JsonConvert.SerializeObject(data), "")
            Throw ex
        End Try
    End Function

    ''' <summary>
    ''' Here a mismatched reply throws with the server's description instead of returning False.
    ''' True is therefore the only non-exception result. Such a failure is logged twice: once with
    ''' the server's fields and once in the catch block with the message.
    ''' </summary>
    Public Async Function TemporaryGroupChangeActiveStatus(statusModel As TemporaryGroupChangeStatusViewModel) As Task(Of Boolean) Implements IEShopApi.TemporaryGroupChangeActiveStatus
        Try
            Using Client = New System.Net.Http.HttpClient
                Client.BaseAddress = New Uri(baseUrl)
                Client.DefaultRequestHeaders.Add("Authorization", "Bearer " + tokenModel.token)
                Dim responseMessage As Object = Client.PostAsJsonAsync("TemporaryGroup/ChangeActiveStatus", statusModel).Result
                Dim result = New ResultViewModel
                Dim resultjson = Await responseMessage.Content.ReadAsStringAsync()
                result = Newtonsoft.Json.JsonConvert.DeserializeObject(Of ResultViewModel)(resultjson)
                If result Is Nothing Then result = New ResultViewModel
                If result IsNot Nothing And result.statusCode = 200 And result.statusTitle = "TEMPORARY_GROUP_CHANGE_ACTIVE_STATUS_DONE" Then
                    Return True
                Else
                    LogService.CreatLog(siteName, False, "EShopApi", "TemporaryGroupChangeActiveStatus", "", "", result.statusCode, result.statusTitle, result.description, "", Newtonsoft.Json.JsonConvert.SerializeObject(statusModel), "")
                    ' A Nothing description is possible because the empty model from above has
                    ' none.
                    Throw New Exception(result.description)
                End If
            End Using
        Catch ex As Exception
            LogService.CreatLog(siteName, False, "EShopApi", "TemporaryGroupChangeActiveStatus", "", "", 0, "", ex.Message, "", Newtonsoft.Json.JsonConvert.SerializeObject(statusModel), "")
            Throw ex
        End Try
    End Function

    ''' <summary>
    ''' The goods are fetched by temporaryGroupId. The list created here is what callers receive if
    ''' anything throws before it is reassigned.
    ''' </summary>
    Public Async Function GetGoodListOfTemporaryGroup(id As Integer) As Task(Of List(Of GoodOfTempGroupViewModel)) Implements IEShopApi.GetGoodListOfTemporaryGroup
        Dim result As New List(Of GoodOfTempGroupViewModel)
        Try
            Using Client = New System.Net.Http.HttpClient
                Client.BaseAddress = New Uri(baseUrl)
                Client.DefaultRequestHeaders.Add("Authorization", "Bearer " + tokenModel.token)
                Dim response = Await Client.GetAsync(String.Format("TemporaryGroupProduct?temporaryGroupId={0}", id))
                Dim content = Await response.Content.ReadAsStringAsync()
                result = Newtonsoft.Json.JsonConvert.DeserializeObject(Of List(Of GoodOfTempGroupViewModel))(content)
            End Using
            Return result
        Catch ex As Exception
            LogService.CreatLog(siteName, False, "EShopApi", "GetGoodListOfTemporaryGroup", "", "", 0, "", ex.Message, "", "", "")
            ' Returning the list instead of rethrowing means callers see an empty list both on
            ' failure and for a group with no goods. The log entry above does not record the id.
            Return result
        End Try
    End Function
#End Region
End Class
