Namespace My.Resources

    '''<summary>
    '''  The images of the report editor's ribbon. The picture files are not part of the project, so
    '''  each image is a blank placeholder.
    '''</summary>
    <Global.Microsoft.VisualBasic.HideModuleNameAttribute()> _
    Friend Module Resources

        Private Function Segnaposto() As System.Drawing.Bitmap
            Return New System.Drawing.Bitmap(16, 16)
        End Function

        Friend ReadOnly Property A_color As System.Drawing.Bitmap = Segnaposto()
        Friend ReadOnly Property AlignCenter As System.Drawing.Bitmap = Segnaposto()
        Friend ReadOnly Property AlignJustify As System.Drawing.Bitmap = Segnaposto()
        Friend ReadOnly Property AlignLeft As System.Drawing.Bitmap = Segnaposto()
        Friend ReadOnly Property AlignRight As System.Drawing.Bitmap = Segnaposto()
        Friend ReadOnly Property Bold As System.Drawing.Bitmap = Segnaposto()
        Friend ReadOnly Property BookmarkInsert As System.Drawing.Bitmap = Segnaposto()
        Friend ReadOnly Property Bullets As System.Drawing.Bitmap = Segnaposto()
        Friend ReadOnly Property ColorPickerTable As System.Drawing.Bitmap = Segnaposto()
        Friend ReadOnly Property Copy As System.Drawing.Bitmap = Segnaposto()
        Friend ReadOnly Property Cut As System.Drawing.Bitmap = Segnaposto()
        Friend ReadOnly Property DropCapOptionsDialog As System.Drawing.Bitmap = Segnaposto()
        Friend ReadOnly Property EsportaRTF2 As System.Drawing.Bitmap = Segnaposto()
        Friend ReadOnly Property FileNew As System.Drawing.Bitmap = Segnaposto()
        Friend ReadOnly Property FindDialog As System.Drawing.Bitmap = Segnaposto()
        Friend ReadOnly Property FontsReplaceFonts As System.Drawing.Bitmap = Segnaposto()
        Friend ReadOnly Property GridShowHide As System.Drawing.Bitmap = Segnaposto()
        Friend ReadOnly Property GroupContentTypeWorkflowsEdit As System.Drawing.Bitmap = Segnaposto()
        Friend ReadOnly Property Italic As System.Drawing.Bitmap = Segnaposto()
        Friend ReadOnly Property ListSetNumberingValue As System.Drawing.Bitmap = Segnaposto()
        Friend ReadOnly Property ParagraphIndentLeft As System.Drawing.Bitmap = Segnaposto()
        Friend ReadOnly Property ParagraphIndentRight As System.Drawing.Bitmap = Segnaposto()
        Friend ReadOnly Property ParagraphSpacingBefore As System.Drawing.Bitmap = Segnaposto()
        Friend ReadOnly Property Paste As System.Drawing.Bitmap = Segnaposto()
        Friend ReadOnly Property PrintAttach As System.Drawing.Bitmap = Segnaposto()
        Friend ReadOnly Property PrintPreviewWholePage As System.Drawing.Bitmap = Segnaposto()
        Friend ReadOnly Property PrintSetupDialog As System.Drawing.Bitmap = Segnaposto()
        Friend ReadOnly Property Print_Lay As System.Drawing.Bitmap = Segnaposto()
        Friend ReadOnly Property RedoButton As System.Drawing.Bitmap = Segnaposto()
        Friend ReadOnly Property RedoButton1 As System.Drawing.Bitmap = Segnaposto()
        Friend ReadOnly Property SaveAsPub As System.Drawing.Bitmap = Segnaposto()
        Friend ReadOnly Property SaveBusinessDataCatalogModel As System.Drawing.Bitmap = Segnaposto()
        Friend ReadOnly Property SaveObjectAs As System.Drawing.Bitmap = Segnaposto()
        Friend ReadOnly Property SelectAllRecords As System.Drawing.Bitmap = Segnaposto()
        Friend ReadOnly Property SelectMenuAccess As System.Drawing.Bitmap = Segnaposto()
        Friend ReadOnly Property SelectedTaskGoTo As System.Drawing.Bitmap = Segnaposto()
        Friend ReadOnly Property SendAsPdfAttachment As System.Drawing.Bitmap = Segnaposto()
        Friend ReadOnly Property TableBackgroundPictureFill As System.Drawing.Bitmap = Segnaposto()
        Friend ReadOnly Property TableDelete As System.Drawing.Bitmap = Segnaposto()
        Friend ReadOnly Property TableInsert As System.Drawing.Bitmap = Segnaposto()
        Friend ReadOnly Property TableInsertColumnsLeft As System.Drawing.Bitmap = Segnaposto()
        Friend ReadOnly Property TableInsertDialogWord As System.Drawing.Bitmap = Segnaposto()
        Friend ReadOnly Property TableInsertRowsAbove As System.Drawing.Bitmap = Segnaposto()
        Friend ReadOnly Property TablePropertiesDialog As System.Drawing.Bitmap = Segnaposto()
        Friend ReadOnly Property TableSelectTableInfoPath As System.Drawing.Bitmap = Segnaposto()
        Friend ReadOnly Property Underline As System.Drawing.Bitmap = Segnaposto()
        Friend ReadOnly Property Undo As System.Drawing.Bitmap = Segnaposto()
        Friend ReadOnly Property UndoCompressMedia As System.Drawing.Bitmap = Segnaposto()
        Friend ReadOnly Property ViewDraftView As System.Drawing.Bitmap = Segnaposto()
        Friend ReadOnly Property ZoomCurrent100 As System.Drawing.Bitmap = Segnaposto()
        Friend ReadOnly Property ZoomOptionsMenu As System.Drawing.Bitmap = Segnaposto()
        Friend ReadOnly Property full_scree_reading As System.Drawing.Bitmap = Segnaposto()
        Friend ReadOnly Property paragraph_after As System.Drawing.Bitmap = Segnaposto()
        Friend ReadOnly Property web_layout As System.Drawing.Bitmap = Segnaposto()

    End Module
End Namespace
