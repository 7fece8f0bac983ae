Imports PelvaVel.MySqlServer

''' <summary>
''' Reads the program's data the online shop's tools need straight from the database.
''' </summary>
Public Class EshopRepository

    ''' <summary>
    ''' Every stored good image with its good's code (columns Images, Fk_GoodSysCode).
    ''' </summary>
    Public Shared Function GoodsImageList() As DataTable
        Using cmd = New CustomCommand("SELECT ID, Images, FK_GoodSysCode AS Fk_GoodSysCode FROM GoodsImagesTBL WHERE Images IS NOT NULL", Nothing, CommandType.Text)
            Return cmd.Fill()
        End Using
    End Function
End Class
