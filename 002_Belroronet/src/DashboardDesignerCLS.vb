' Holds one stored dashboard layout and moves it between the database and memory. The layout is
' kept as both a byte array and a stream. Setting Dashboard serializes it to XML, which flows
' through StreamFile into ByteFile, and setting ByteFile wraps the same bytes in a stream. The ID
' decides persistence: GetInfo loads a row by ID, Save calls Create when ID is 0 and Edit
' otherwise, and Create writes back the new ID. Each write first calls CheckPolicy with its own
' policy, and List keeps only the rows whose per-dashboard access policy passes.
Imports PelvaVel
Imports PelvaVel.MySqlServer

Public Class DashboardDesignerCLS
    Implements IDashbordDesigner
    Public Property ID As Integer = 0 Implements IDashbordDesigner.ID
    Public Property Title As String = "" Implements IDashbordDesigner.Title
    Public Property UseCurrentDatabase As Boolean = True Implements IDashbordDesigner.UseCurrentDatabase
    Private _Stream As System.IO.Stream
    ''' <summary>
    ''' Setting the stream also copies its whole content into _ByteFile, so ByteFile matches the
    ''' last stream assigned; the getter hands back the assigned stream object itself.
    ''' </summary>
    Public Property StreamFile As System.IO.Stream Implements IDashbordDesigner.StreamFile
        Get
            Return _Stream
        End Get
        Set(ByVal value As System.IO.Stream)
            Dim stream As System.IO.Stream = Nothing
            stream = New System.IO.MemoryStream()
            stream = value
            Dim arr_file As Byte()
            ' Seeking to the start is needed because a freshly written stream, such as the one
            ' from the Dashboard setter, sits at its end. A 10-byte stream gives an array with
            ' indexes 0 to 9, and an empty stream gives an empty array.
            stream.Seek(0, System.IO.SeekOrigin.Begin)
            ReDim arr_file(stream.Length - 1)
            stream.Read(arr_file, 0, stream.Length)
            Me._ByteFile = arr_file
            Me._Stream = value
        End Set
    End Property

    Private _ByteFile As Byte()
    Public Property ByteFile As Byte() Implements IDashbordDesigner.ByteFile
        Get
            Return _ByteFile
        End Get
        Set(value As Byte())
            ' Both fields refer to the same bytes, so StreamFile and ByteFile stay consistent
            ' whichever one was set last.
            Me._Stream = New System.IO.MemoryStream(value)
            Me._ByteFile = value
        End Set
    End Property

    Private _Dashboard As DevExpress.DashboardCommon.Dashboard
    Public Property Dashboard As DevExpress.DashboardCommon.Dashboard Implements IDashbordDesigner.Dashboard
        Get
            Return Me._Dashboard
        End Get
        Set(value As DevExpress.DashboardCommon.Dashboard)
            ' value must not be Nothing, since its title and XML are read at once.
            Me._Dashboard = value
            Me.Title = value.Title.Text ' nametitle
            Dim stream As System.IO.Stream = Nothing
            stream = New System.IO.MemoryStream()
            value.SaveToXml(stream)
            Me.StreamFile = stream
        End Set
    End Property

    Public Sub New()
        MyBase.New
    End Sub

    Public Sub New(ByVal DashboardId As Integer)
        MyBase.New
        Me.ID = DashboardId
        ' The row is loaded during construction; see GetInfo for the case where no row is found.
        Me.GetInfo()
    End Sub
    Sub GetInfo()
        Dim CMD As CustomCommand = _
                New CustomCommand("STPGetDashboard", Nothing, CommandType.StoredProcedure, Nothing, False, False, 0)
        Try
            CMD.Parameters("ID", Me.ID)
            If Not CMD.Read Then
                ' When no row matches, ID is reset to 0, so a later Save inserts a new row instead
                ' of editing.
                Me.ID = 0
                CMD.Dispose()
                Return
            End If
            Me.Title = CMD.Field("Title", "")
            Me.UseCurrentDatabase = CMD.Field("UseCurrentDatabase", Nothing)
            ' Assigning through ByteFile also rebuilds the stream from the stored XML bytes.
            Me.ByteFile = CMD.Field("XMLdata", Nothing)

            Return
        Catch ex As Exception
            Throw
        Finally : CMD.Dispose()
        End Try
    End Sub
    Sub Save()
        Try
            ' ID 0 marks a layout not yet in the database. Create sets ID, so saving the same
            ' object twice inserts once and then edits.
            If Me.ID = 0 Then
                Create()
                MyMsgBox(String.Format(My.Resources.CreateNewLayoutDashboardMSG, Me.Title), MsgBoxStyle.OkOnly, "", Nothing, "")
            Else
                Edit()
                MyMsgBox(String.Format(My.Resources.EditNewLayoutDashboardMSG, Me.Title), MsgBoxStyle.OkOnly, "", Nothing, "")
            End If
            Return
        Catch ex As Exception
            Throw
        Finally
        End Try
    End Sub
    Sub Create()
        CheckPolicy(UsermanagerCls.PolicyEnum.ManagerDashboard_Design_Create, False)
        Dim CMD As CustomCommand = _
                New CustomCommand("STPCreateDashboard", Nothing, CommandType.StoredProcedure, Nothing, False, False, 0)

        CMD.BeginTrans()
        Try
            CMD.Parameters("@Title", Me._Title, "@UseCurrentDatabase", Me._UseCurrentDatabase, "@XMLdata", Me.ByteFile)
            ' The procedure's return value carries the new row's ID, which is read back before the
            ' commit.
            CMD.Parameter("ID", 0, ParameterDirection.ReturnValue)
            CMD.Execute(True)
            Me.ID = CMD.Parameter("ID")
            CMD.Commit()
            Return
        Catch ex As Exception
            ' Any failure after BeginTrans rolls back, so no partial insert remains.
            CMD.RollBack("")
            Throw ex
        Finally
            CMD.Dispose()
        End Try
    End Sub
    Sub Edit()
        CheckPolicy(UsermanagerCls.PolicyEnum.ManagerDashboard_Design_Edit, False)
        Dim CMD As CustomCommand = _
                New CustomCommand("STPEditDashboard", Nothing, CommandType.StoredProcedure, Nothing, False, False, 0)

        CMD.BeginTrans()
        Try
            CMD.Parameters("@ID", Me.ID, "@Title", Me._Title, "@UseCurrentDatabase", Me._UseCurrentDatabase, "@XMLdata", Me.ByteFile)
            CMD.Execute(True)
            CMD.Commit()
            Return
        Catch ex As Exception
            CMD.RollBack("")
            Throw ex
        Finally : CMD.Dispose()
        End Try
    End Sub
    Sub Delete()
        CheckPolicy(UsermanagerCls.PolicyEnum.ManagerDashboard_Design_Delete, False)
        Dim CMD As CustomCommand = _
                New CustomCommand(String.Format("Delete DashbordLayoutTBL where ID={0}", Me.ID), Nothing, CommandType.Text, Nothing, False, False, 0)
        Try
            CMD.Execute(True)
            Return
        Catch ex As Exception
            ' Failures go up to the caller, so it can tell whether the row was deleted.
            Throw
        Finally : CMD.Dispose()
        End Try
    End Sub
    ''' <summary>
    ''' Updates only the flag column and leaves the title and layout untouched; EditTitle does the
    ''' same for the title.
    ''' </summary>
    Sub EditUseCurrentDB()
        CheckPolicy(UsermanagerCls.PolicyEnum.ManagerDashboard_Design_Edit, False)
        Dim CMD As CustomCommand = New CustomCommand("Update DashbordLayoutTBL Set UseCurrentDatabase=@DB where ID=@ID", Nothing, CommandType.Text, Nothing, False, False, 0)
        Try
            CMD.Parameters("@DB", Me.UseCurrentDatabase, "@ID", Me.ID)
            CMD.Execute(True)
            Return
        Catch ex As Exception
            Throw
        Finally : CMD.Dispose()
        End Try
    End Sub
    Sub EditTitle()
        CheckPolicy(UsermanagerCls.PolicyEnum.ManagerDashboard_Design_Edit, False)
        Dim CMD As CustomCommand = New CustomCommand("Update DashbordLayoutTBL Set Title=@Title where ID=@ID", Nothing, CommandType.Text, Nothing, False, False, 0)
        Try
            CMD.Parameters("@Title", Me.Title, "@ID", Me.ID)
            CMD.Execute(True)
            Return
        Catch ex As Exception
            Throw
        Finally : CMD.Dispose()
        End Try
    End Sub
    Public Shared Function List() As DataTable
        Dim CMD As CustomCommand = _
                New CustomCommand("STPDashboardsLayoutList", Nothing, CommandType.StoredProcedure, Nothing, False, False, 0)
        Try
            Dim DT = CMD.Fill()
            For i As Integer = 0 To DT.Rows.Count - 1
                ' Each row's access policy is DesignedAccess plus the row ID, so a row with ID 7
                ' is checked against that base value plus 7. Rows that fail are marked deleted,
                ' and AcceptChanges then removes them from the table.
                If Not CheckPolicy(UsermanagerCls.PolicyEnum.ManagerDashboard_DesignedAccess + DT.Rows(i)("ID"), True) Then DT.Rows(i).Delete()
            Next
            DT.AcceptChanges()
            Return DT
        Catch ex As Exception
            ' Any failure while loading or filtering returns Nothing instead of throwing, so
            ' callers must test for it.
            Return Nothing
        Finally
            CMD.Dispose()
        End Try
    End Function
End Class
