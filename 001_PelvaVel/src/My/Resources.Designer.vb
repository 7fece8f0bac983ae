Namespace My.Resources

    ''' <summary>The library's resource strings (My/Resources.resx).</summary>
    <Global.Microsoft.VisualBasic.HideModuleNameAttribute()>
    Friend Module Resources

        Private resourceMan As Global.System.Resources.ResourceManager

        Friend ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If resourceMan Is Nothing Then resourceMan = New Global.System.Resources.ResourceManager("PelvaVel.Resources", GetType(Resources).Assembly)
                Return resourceMan
            End Get
        End Property

        Friend Property Culture() As Global.System.Globalization.CultureInfo

        Friend ReadOnly Property BackupDateTitle() As String
            Get
                Return ResourceManager.GetString("BackupDateTitle", Culture)
            End Get
        End Property

        Friend ReadOnly Property BackupNameTitle() As String
            Get
                Return ResourceManager.GetString("BackupNameTitle", Culture)
            End Get
        End Property

        Friend ReadOnly Property BackupTimeTitle() As String
            Get
                Return ResourceManager.GetString("BackupTimeTitle", Culture)
            End Get
        End Property

        Friend ReadOnly Property EXCEmptyFileNotFound() As String
            Get
                Return ResourceManager.GetString("EXCEmptyFileNotFound", Culture)
            End Get
        End Property

        Friend ReadOnly Property EXCFileWithThisDatabaseNameExist() As String
            Get
                Return ResourceManager.GetString("EXCFileWithThisDatabaseNameExist", Culture)
            End Get
        End Property

        Friend ReadOnly Property EXCNewConnectionHasProblem() As String
            Get
                Return ResourceManager.GetString("EXCNewConnectionHasProblem", Culture)
            End Get
        End Property

        Friend ReadOnly Property ErrMSGNoAvailableConnection() As String
            Get
                Return ResourceManager.GetString("ErrMSGNoAvailableConnection", Culture)
            End Get
        End Property

        Friend ReadOnly Property ErrMsgDefaultConnectionStrCantRemove() As String
            Get
                Return ResourceManager.GetString("ErrMsgDefaultConnectionStrCantRemove", Culture)
            End Get
        End Property

        Friend ReadOnly Property FileNotFound() As String
            Get
                Return ResourceManager.GetString("FileNotFound", Culture)
            End Get
        End Property

        Friend ReadOnly Property LayoutNameExists() As String
            Get
                Return ResourceManager.GetString("LayoutNameExists", Culture)
            End Get
        End Property

        Friend ReadOnly Property MsgUploadSuccessforScripts() As String
            Get
                Return ResourceManager.GetString("MsgUploadSuccessforScripts", Culture)
            End Get
        End Property

        Friend ReadOnly Property MsgUploadSuccessforScriptsButSomeErrors() As String
            Get
                Return ResourceManager.GetString("MsgUploadSuccessforScriptsButSomeErrors", Culture)
            End Get
        End Property

        Friend ReadOnly Property NotValidShamsiDate() As String
            Get
                Return ResourceManager.GetString("NotValidShamsiDate", Culture)
            End Get
        End Property

        Friend ReadOnly Property RestoreAsk() As String
            Get
                Return ResourceManager.GetString("RestoreAsk", Culture)
            End Get
        End Property

        Friend ReadOnly Property RestoreDoneSuccess() As String
            Get
                Return ResourceManager.GetString("RestoreDoneSuccess", Culture)
            End Get
        End Property

        Friend ReadOnly Property RestoreStarted() As String
            Get
                Return ResourceManager.GetString("RestoreStarted", Culture)
            End Get
        End Property

        Friend ReadOnly Property SuccecfulAction() As String
            Get
                Return ResourceManager.GetString("SuccecfulAction", Culture)
            End Get
        End Property

        Friend ReadOnly Property UnzipStarted() As String
            Get
                Return ResourceManager.GetString("UnzipStarted", Culture)
            End Get
        End Property

    End Module
End Namespace
