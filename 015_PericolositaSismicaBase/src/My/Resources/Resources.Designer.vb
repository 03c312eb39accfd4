Namespace My.Resources

    '''<summary>
    '''  The images of the program's forms and ribbon. The picture files are not part of the project,
    '''  so each image is a blank placeholder.
    '''</summary>
    <Global.Microsoft.VisualBasic.HideModuleNameAttribute()> _
    Friend Module Resources

        Private Function Segnaposto() As System.Drawing.Bitmap
            Return New System.Drawing.Bitmap(16, 16)
        End Function

        Friend ReadOnly Property AddUserToPermissionGroup() As System.Drawing.Bitmap
            Get
                Return Segnaposto()
            End Get
        End Property

        Friend ReadOnly Property ButtonTaskOfficeDiagnostic() As System.Drawing.Bitmap
            Get
                Return Segnaposto()
            End Get
        End Property

        Friend ReadOnly Property CLViewDialogHelpID() As System.Drawing.Bitmap
            Get
                Return Segnaposto()
            End Get
        End Property

        Friend ReadOnly Property Connections() As System.Drawing.Bitmap
            Get
                Return Segnaposto()
            End Get
        End Property

        Friend ReadOnly Property ContactCardSendInstantMessage() As System.Drawing.Bitmap
            Get
                Return Segnaposto()
            End Get
        End Property

        Friend ReadOnly Property ContactCardShareNow() As System.Drawing.Bitmap
            Get
                Return Segnaposto()
            End Get
        End Property

        Friend ReadOnly Property ContainerLock() As System.Drawing.Bitmap
            Get
                Return Segnaposto()
            End Get
        End Property

        Friend ReadOnly Property CopyToFolder() As System.Drawing.Bitmap
            Get
                Return Segnaposto()
            End Get
        End Property

        Friend ReadOnly Property DataTypeText() As System.Drawing.Bitmap
            Get
                Return Segnaposto()
            End Get
        End Property

        Friend ReadOnly Property Delete() As System.Drawing.Bitmap
            Get
                Return Segnaposto()
            End Get
        End Property

        Friend ReadOnly Property Dormeto_online() As System.Drawing.Bitmap
            Get
                Return Segnaposto()
            End Get
        End Property

        Friend ReadOnly Property DropCapOptionsDialog() As System.Drawing.Bitmap
            Get
                Return Segnaposto()
            End Get
        End Property

        Friend ReadOnly Property FileExit1() As System.Drawing.Bitmap
            Get
                Return Segnaposto()
            End Get
        End Property

        Friend ReadOnly Property FileNew() As System.Drawing.Bitmap
            Get
                Return Segnaposto()
            End Get
        End Property

        Friend ReadOnly Property FontSchemes() As System.Drawing.Bitmap
            Get
                Return Segnaposto()
            End Get
        End Property

        Friend ReadOnly Property GroupContentTypeWorkflowsEdit() As System.Drawing.Bitmap
            Get
                Return Segnaposto()
            End Get
        End Property

        Friend ReadOnly Property GroupOmsMessageOptions() As System.Drawing.Bitmap
            Get
                Return Segnaposto()
            End Get
        End Property

        Friend ReadOnly Property GroupPivotTableLayout() As System.Drawing.Bitmap
            Get
                Return Segnaposto()
            End Get
        End Property

        Friend ReadOnly Property OpenMainFolder() As System.Drawing.Bitmap
            Get
                Return Segnaposto()
            End Get
        End Property

        Friend ReadOnly Property OpenTargetURL() As System.Drawing.Bitmap
            Get
                Return Segnaposto()
            End Get
        End Property

        Friend ReadOnly Property OutOfDateInvitation() As System.Drawing.Bitmap
            Get
                Return Segnaposto()
            End Get
        End Property

        Friend ReadOnly Property OutlookGlobe() As System.Drawing.Bitmap
            Get
                Return Segnaposto()
            End Get
        End Property

        Friend ReadOnly Property Parametrisismici_24x24() As System.Drawing.Bitmap
            Get
                Return Segnaposto()
            End Get
        End Property

        Friend ReadOnly Property SaveAttachAs() As System.Drawing.Bitmap
            Get
                Return Segnaposto()
            End Get
        End Property

        Friend ReadOnly Property SaveBusinessDataCatalogModel() As System.Drawing.Bitmap
            Get
                Return Segnaposto()
            End Get
        End Property

        Friend ReadOnly Property SaveBusinessDataCatalogModel1() As System.Drawing.Bitmap
            Get
                Return Segnaposto()
            End Get
        End Property

        Friend ReadOnly Property SaveObjectAs() As System.Drawing.Bitmap
            Get
                Return Segnaposto()
            End Get
        End Property

        Friend ReadOnly Property SendNotesAsAttachment() As System.Drawing.Bitmap
            Get
                Return Segnaposto()
            End Get
        End Property

        Friend ReadOnly Property Suggerimento___QuickSearchHasIMAddress() As System.Drawing.Bitmap
            Get
                Return Segnaposto()
            End Get
        End Property

        Friend ReadOnly Property SuggestPivot() As System.Drawing.Bitmap
            Get
                Return Segnaposto()
            End Get
        End Property

        Friend ReadOnly Property TableStyleRowHeaders() As System.Drawing.Bitmap
            Get
                Return Segnaposto()
            End Get
        End Property

        Friend ReadOnly Property Updates() As System.Drawing.Bitmap
            Get
                Return Segnaposto()
            End Get
        End Property

        Friend ReadOnly Property contattaci() As System.Drawing.Bitmap
            Get
                Return Segnaposto()
            End Get
        End Property

        Friend ReadOnly Property gdbico__4_() As System.Drawing.Bitmap
            Get
                Return Segnaposto()
            End Get
        End Property

        Friend ReadOnly Property setup() As System.Drawing.Bitmap
            Get
                Return Segnaposto()
            End Get
        End Property

    End Module
End Namespace
