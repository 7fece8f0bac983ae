' Option Compare Text makes every string comparison in this file case-insensitive, so the
' statusTitle checks also accept lower-case titles. The code posts goods and two levels of product
' groups to a remote shop web API and turns each reply into a simple success result. Every method
' creates its own HttpClient pointed at baseUrl, sends a bearer token read from tokenModel at call
' time, posts the model as JSON and deserializes the reply body. Success depends on the statusCode
' and statusTitle inside the body, not on the HTTP status. Failures and caught exceptions go to
' LogService.CreatLog together with the serialized request, and the caller gets False or a partial
' list instead of an exception.
Option Compare Text

Imports System.Data.SqlClient
Imports System.Net
Imports System.Net.Http.Formatting
Imports System.ServiceModel
Imports CommonTools
Imports CommonSqlServer
Imports BelroroSetting
Imports Newtonsoft.Json
Imports System.Net.Http

Partial Public Class EShopApi : Implements IEShopApi


    ''' <summary>
    ''' Returns True only when the reply parses and carries statusCode 200 with the title
    ''' PRODUCT_ADD_DONE. Any other reply is logged with its code, title and description, and the
    ''' method returns False.
    ''' </summary>
    Public Async Function AddGood(ByVal good As GoodViewModel) As Task(Of Boolean) Implements IEShopApi.AddGood

        Try

            Using client = New HttpClient
                client.BaseAddress = New Uri(baseUrl)
                client.DefaultRequestHeaders.Add("Authorization", "Bearer " & tokenModel.token)

                Dim response = client.PostAsJsonAsync("Product/AddOneByAccountingIds", good).Result
                Dim result As New ResultViewModel
                result = JsonConvert.DeserializeObject(Of ResultViewModel)(Await response.Content.ReadAsStringAsync)
                If result Is Nothing = False And result.statusCode = 200 And result.statusTitle = "PRODUCT_ADD_DONE" Then
                    Return True
                Else
                    LogService.CreatLog(siteName, False, "EShopApi", "AddGood", "", "", result.statusCode, result.statusTitle, result.description, "", JsonConvert.SerializeObject(good), "")
                    Return False
                End If
            End Using
        Catch ex As Exception

            ' Exceptions from the request or from deserializing are logged with code 0 and the
            ' exception message in place of the API's fields.
            LogService.CreatLog(siteName, False, "EShopApi", "AddGood", "", "", 0, "", ex.Message, "", JsonConvert.SerializeObject(good), "")
            Return False
        End Try

    End Function

    ''' <summary>
    ''' Returns the requestId of each item the API reports as added. For example, if three goods are
    ''' sent and the reply holds two done items and one failure, the caller gets two ids and the
    ''' failure is logged with its own requestId.
    ''' </summary>
    Public Async Function AddGoodRange(ByVal goodList As List(Of GoodViewModel)) As Task(Of List(Of Integer)) Implements IEShopApi.AddGoodRange
        Dim result_ As New List(Of Integer)

        ' The list is serialized before the Try block so that the catch handler can log the whole
        ' request.
        Dim goodslogStr As String = JsonConvert.SerializeObject(goodList)
        Try

            Using client = New HttpClient
                client.BaseAddress = New Uri(baseUrl)
                client.DefaultRequestHeaders.Add("Authorization", "Bearer " & tokenModel.token)

                Dim response = client.PostAsJsonAsync("Product/AddListByAccountingIds", goodList).Result
                Dim result As New List(Of ResultViewModel)
                result = JsonConvert.DeserializeObject(Of List(Of ResultViewModel))(Await response.Content.ReadAsStringAsync)
                ' An empty reply list produces an empty result list and no log entry.
                If result.Any Then
                    For Each item In result
                        If item Is Nothing = False And item.statusCode = 200 And item.statusTitle = "PRODUCT_ADD_LIST_ACCOUNTINGID_DONE" Then
                            result_.Add(item.requestId)
                        Else
                            LogService.CreatLog(siteName, False, "EShopApi", "AddGoodRange", "", "", item.statusCode, item.statusTitle, item.description, "", item.requestId, "")
                        End If
                    Next

                End If

            End Using
            Return result_
        Catch ex As Exception
            ' If an exception is thrown partway through the loop, the ids collected up to that
            ' point are still returned.
            LogService.CreatLog(siteName, False, "EShopApi", "AddGoodRange", "", "", 0, "", ex.Message, "", goodslogStr, "")
            Return result_

        End Try

    End Function


    ''' <summary>
    ''' Same pattern as AddGood, but it posts to ProductGroup1 and expects PRODUCT_GROUP1_ADD_DONE.
    ''' </summary>
    Public Async Function AddGoodGroup1(ByVal goodGroup As GoodGroupViewModel) As Task(Of Boolean) Implements IEShopApi.AddGoodGroup1

        Try

            Using client = New HttpClient
                client.BaseAddress = New Uri(baseUrl)
                client.DefaultRequestHeaders.Add("Authorization", "Bearer " & tokenModel.token)

                Dim response = client.PostAsJsonAsync("ProductGroup1", goodGroup).Result
                Dim result As New ResultViewModel
                result = JsonConvert.DeserializeObject(Of ResultViewModel)(Await response.Content.ReadAsStringAsync)
                If result Is Nothing = False And result.statusCode = 200 And result.statusTitle = "PRODUCT_GROUP1_ADD_DONE" Then
                    Return True
                Else
                    LogService.CreatLog(siteName, False, "EShopApi", "AddGoodGroup1", "", "", result.statusCode, result.statusTitle, result.description, "", JsonConvert.SerializeObject(goodGroup), "")
                    Return False
                End If
            End Using
        Catch ex As Exception
            LogService.CreatLog(siteName, False, "EShopApi", "AddGoodGroup1", "", "", 0, "", ex.Message, "", JsonConvert.SerializeObject(goodGroup), "")
            Return False
        End Try

    End Function

    ''' <summary>
    ''' Same pattern again, but it posts to ProductGroup2 and expects PRODUCT_GROUP2_ADD_DONE.
    ''' </summary>
    Public Async Function AddGoodGroup2(ByVal goodGroup As GoodGroupViewModel) As Task(Of Boolean) Implements IEShopApi.AddGoodGroup2

        Try

            Using client = New HttpClient
                client.BaseAddress = New Uri(baseUrl)
                client.DefaultRequestHeaders.Add("Authorization", "Bearer " & tokenModel.token)

                Dim response = client.PostAsJsonAsync("ProductGroup2", goodGroup).Result
                Dim result As New ResultViewModel
                result = JsonConvert.DeserializeObject(Of ResultViewModel)(Await response.Content.ReadAsStringAsync)
                If result Is Nothing = False And result.statusCode = 200 And result.statusTitle = "PRODUCT_GROUP2_ADD_DONE" Then
                    Return True
                Else
                    LogService.CreatLog(siteName, False, "EShopApi", "AddGoodGroup2", "", "", result.statusCode, result.statusTitle, result.description, "", JsonConvert.SerializeObject(goodGroup), "")
                    Return False
                End If
            End Using
        Catch ex As Exception
            LogService.CreatLog(siteName, False, "EShopApi", "AddGoodGroup2", "", "", 0, "", ex.Message, "", JsonConvert.SerializeObject(goodGroup), "")
            Return False
        End Try

    End Function


End Class
