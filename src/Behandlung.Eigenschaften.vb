' Backs the treatment view's settings: the order-management flag is read once from option 40001
' and then cached, while setting a nonzero patient number reloads the treatments and returns to
' the first tab.
Partial Public Class Behandlung


    Public Property Auftragsmanagement() As Boolean
        Get
            ' An empty string means the option has not been loaded yet.
            If m_auftragsmanagement = "" Then
                m_auftragsmanagement = DB.Get_Option(40001, True)
            End If
            ' Only the exact text "True" yields True.
            Return m_auftragsmanagement = "True"
        End Get
        Set(ByVal value As Boolean)

        End Set
    End Property

    Public Property PatientNr() As Integer
        Get
            Return m_patientnr
        End Get

        Set(ByVal Value As Integer)
            Try


                ' Zero is ignored, so the previous patient stays loaded.
                If Value = 0 Then
                    Exit Property
                End If
                m_patientnr = Value
                ' The number is stored before the treatments are reloaded.
                Get_Behandlungen()
                SuperTabControl1.SelectedTab = SuperTabControl1.Tabs(0)
            Catch ex As Exception
                ' Errors are logged, not rethrown, and the new number may already be stored.
                log.Writelog("Behandlung: PatientNr Set: " & ex.Message, clsLog.Logtype.ApplError)
            End Try

        End Set
    End Property

    Public Property HasChanges() As Boolean
        Get
            Return m_haschanges
        End Get
        Set(ByVal Value As Boolean)
            m_haschanges = Value
        End Set
    End Property


End Class
