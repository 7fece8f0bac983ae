''' <summary>
''' Wraps an IEShopApi so callers can list, add, remove, activate and deactivate sliders; each
''' method awaits one api call and returns its result unchanged. Every method catches any exception
''' and throws it again.
''' </summary>
Public Class eShopSliderService
    Public ReadOnly Property api As IEShopApi

    Public Sub New()
        ' The property is ReadOnly, so only the constructor can assign it; every call on this
        ' instance shares this one EShopApi.
        api = New EShopApi
    End Sub

    Public Async Function GetList() As Task(Of List(Of SliderViewModel))
        Try
            Dim list = Await api.GetSliderList

            Return list
        Catch ex As Exception
            Throw ex
        End Try
    End Function


    Public Async Function Delete(id As Integer) As Task(Of Boolean)
        Try
            Dim result =
            Await api.
                   RemoveSlider(id)

            Return result
        Catch ex As Exception
            Throw ex
        End Try
    End Function

    Public Async Function Add(slider As AddSliderViewModel) As Task(Of Boolean)
        Try
            Return Await api.AddSlider(slider)
        Catch ex As Exception
            Throw ex
        End Try
    End Function

    Public Async Function Active(id As Integer) As Task(Of Boolean)
        Try
            ' Active and DeActive send the same request shape and differ only in the IsActive
            ' flag, True here and False below.
            Dim result =
            Await api.
                   SliderChangeActiveStatus(New ChangeActiveStatusSliderViewModel With {.Id = id, .IsActive = True})

            Return result
        Catch ex As Exception
            Throw ex
        End Try
    End Function
    Public Async Function DeActive(id As Integer) As Task(Of Boolean)
        Try
            Dim result =
            Await api.
                   SliderChangeActiveStatus(New ChangeActiveStatusSliderViewModel With {.Id = id, .IsActive = False})

            Return result
        Catch ex As Exception
            Throw ex
        End Try
    End Function

End Class
