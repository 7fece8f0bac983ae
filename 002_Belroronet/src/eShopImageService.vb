''' <summary>
''' Wraps an IEShopApi client for image management: fetching, listing, adding, updating, deleting
''' and switching images active or inactive. Most methods await a single API call and return its
''' result unchanged. GetById instead builds a ModifyImageViewModel from the fetched image, turning
''' its image link into a base64 string so the edit model carries content rather than a link.
''' </summary>
Public Class eShopImageService

  ''' <summary>
  ''' One API client is created per service instance and shared by every method; the read-only
  ''' property cannot be swapped after construction.
  ''' </summary>
  Public ReadOnly Property api As IEShopApi = New EShopApi()

  Public Async Function GetById(id As Integer) As Task(Of ModifyImageViewModel)
    Try
      Dim result As ImageListViewModel = Await api.GetImage(id)

      Dim dto As New ModifyImageViewModel With {
        .Id = result.Id,
        .ImageAlt = result.ImageAlt,
        .DestinationTarget = result.DestinationTarget,
        .DestinationType = result.DestinationType,
        .Position = result.Position
      }

      ' Image is set after the other fields, through a second await on Convertors, which replaces
      ' the link held in result.Image with its base64 string form.
      dto.Image = Await New Convertors() _
                                   .ConvertImageLinkToBase64String(result.Image)

      Return dto

    Catch ex As Exception
      Throw ex
    End Try
  End Function

  Public Async Function GetList() As Task(Of List(Of ImageListViewModel))
    Try
      Dim result = Await api.GetImageList()
      Return result
    Catch ex As Exception
      Throw ex
    End Try
  End Function

  Public Async Function Delete(id As Integer) As Task(Of Boolean)
    Try
      Dim result = Await api.RemoveImage(id)
      Return result
    Catch ex As Exception
      Throw ex
    End Try
  End Function

  Public Async Function Add(image As AddImageViewModel) As Task(Of Boolean)
    Try
      Dim result = Await api.AddImage(image)
      Return result
    Catch ex As Exception
      Throw ex
    End Try
  End Function

  Public Async Function Update(image As ModifyImageViewModel) As Task(Of Boolean)
    Try
      Dim result = Await api.ModifyImage(image)
      Return result
    Catch ex As Exception
      Throw ex
    End Try
  End Function

  Public Async Function Active(id As Integer) As Task(Of Boolean)
    Try
      ' Active and DeActive send the same status model and differ only in IsActive, True here and
      ' False in DeActive.
      Dim result = Await api.ImageChangeActiveStatus(New ChangeActiveStatusSliderViewModel With {.Id = id, .IsActive = True})
      Return result
    Catch ex As Exception
      Throw ex
    End Try
  End Function

  Public Async Function DeActive(id As Integer) As Task(Of Boolean)
    Try
      Dim result = Await api.ImageChangeActiveStatus(New ChangeActiveStatusSliderViewModel With {.Id = id, .IsActive = False})
      Return result
    Catch ex As Exception
      Throw ex
    End Try
  End Function

End Class
