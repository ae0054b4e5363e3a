Namespace Global.MyServices
    ''' <summary>
    ''' The running program's own facts under the names the forms use: the connection
    ''' string of the data file in use (MainForm's DbConnection).
    ''' </summary>
    Friend Module AppInfo
        Friend ReadOnly Property KpM_Reg() As Registration
            Get
                Return New Registration
            End Get
        End Property

        Friend Class Registration
            Public ReadOnly Property Cmn_Key() As Registration
                Get
                    Return Me
                End Get
            End Property

            Public ReadOnly Property Kp_File_Name() As String
                Get
                    Return Sales.My.Forms.MainForm.DbConnection
                End Get
            End Property
        End Class
    End Module
End Namespace
