Option Strict On
Option Explicit On

Namespace My.Resources

    '''<summary>
    '''  Testi italiani dei designer di NewRowForm e LanguageSelectForm (Resource_Italiano.resx).
    '''</summary>
    Friend Module Resource_Italiano

        Private resourceMan As Global.System.Resources.ResourceManager

        Private resourceCulture As Global.System.Globalization.CultureInfo

        Friend ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If Object.ReferenceEquals(resourceMan, Nothing) Then
                    resourceMan = New Global.System.Resources.ResourceManager("PeldaLix.Resource_Italiano", GetType(Resource_Italiano).Assembly)
                End If
                Return resourceMan
            End Get
        End Property

        Friend ReadOnly Property frmGstRow_btnGRAbort_Name() As String
            Get
                Return ResourceManager.GetString("frmGstRow_btnGRAbort_Name", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property frmGstRow_btnGRAbort_Text() As String
            Get
                Return ResourceManager.GetString("frmGstRow_btnGRAbort_Text", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property frmGstRow_btnGRConfirm_Name() As String
            Get
                Return ResourceManager.GetString("frmGstRow_btnGRConfirm_Name", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property frmGstRow_btnGRConfirm_Text() As String
            Get
                Return ResourceManager.GetString("frmGstRow_btnGRConfirm_Text", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property frmGstRow_cbGRCombo0_Name() As String
            Get
                Return ResourceManager.GetString("frmGstRow_cbGRCombo0_Name", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property frmGstRow_cbGRCombo2_Name() As String
            Get
                Return ResourceManager.GetString("frmGstRow_cbGRCombo2_Name", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property frmGstRow_ckGRAdmin_Name() As String
            Get
                Return ResourceManager.GetString("frmGstRow_ckGRAdmin_Name", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property frmGstRow_lElement0_Name() As String
            Get
                Return ResourceManager.GetString("frmGstRow_lElement0_Name", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property frmGstRow_lElement0_Text() As String
            Get
                Return ResourceManager.GetString("frmGstRow_lElement0_Text", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property frmGstRow_lElement1_Name() As String
            Get
                Return ResourceManager.GetString("frmGstRow_lElement1_Name", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property frmGstRow_lElement1_Text() As String
            Get
                Return ResourceManager.GetString("frmGstRow_lElement1_Text", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property frmGstRow_lElement2_Name() As String
            Get
                Return ResourceManager.GetString("frmGstRow_lElement2_Name", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property frmGstRow_lElement2_Text() As String
            Get
                Return ResourceManager.GetString("frmGstRow_lElement2_Text", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property frmGstRow_lElement3_Name() As String
            Get
                Return ResourceManager.GetString("frmGstRow_lElement3_Name", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property frmGstRow_lElement3_Text() As String
            Get
                Return ResourceManager.GetString("frmGstRow_lElement3_Text", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property frmGstRow_lbNRDisclaimer1_Name() As String
            Get
                Return ResourceManager.GetString("frmGstRow_lbNRDisclaimer1_Name", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property frmGstRow_lbNRDisclaimer1_Text() As String
            Get
                Return ResourceManager.GetString("frmGstRow_lbNRDisclaimer1_Text", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property frmGstRow_txGRText1_Font_Name() As String
            Get
                Return ResourceManager.GetString("frmGstRow_txGRText1_Font_Name", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property frmGstRow_txGRText1_Name() As String
            Get
                Return ResourceManager.GetString("frmGstRow_txGRText1_Name", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property frmGstRow_txGRText2_Name() As String
            Get
                Return ResourceManager.GetString("frmGstRow_txGRText2_Name", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property frmGstRow_txGRText3_Name() As String
            Get
                Return ResourceManager.GetString("frmGstRow_txGRText3_Name", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property frmLanguageSelect_Name() As String
            Get
                Return ResourceManager.GetString("frmLanguageSelect_Name", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property frmLanguageSelect_Text() As String
            Get
                Return ResourceManager.GetString("frmLanguageSelect_Text", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property frmLanguageSelect_btnLSExit_Name() As String
            Get
                Return ResourceManager.GetString("frmLanguageSelect_btnLSExit_Name", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property frmLanguageSelect_btnLSExit_Text() As String
            Get
                Return ResourceManager.GetString("frmLanguageSelect_btnLSExit_Text", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property frmLanguageSelect_rbLSEng_Name() As String
            Get
                Return ResourceManager.GetString("frmLanguageSelect_rbLSEng_Name", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property frmLanguageSelect_rbLSEng_Text() As String
            Get
                Return ResourceManager.GetString("frmLanguageSelect_rbLSEng_Text", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property frmLanguageSelect_rbLSITA_Name() As String
            Get
                Return ResourceManager.GetString("frmLanguageSelect_rbLSITA_Name", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property frmLanguageSelect_rbLSITA_Text() As String
            Get
                Return ResourceManager.GetString("frmLanguageSelect_rbLSITA_Text", resourceCulture)
            End Get
        End Property
    End Module
End Namespace
