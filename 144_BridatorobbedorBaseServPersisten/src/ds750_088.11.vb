Imports System.Xml.Serialization

Imports Bridator.Framework.Base.Serv_DefBase


Partial Public Class ds750_088
    Inherits DataSetBase


    Partial Public Class _750_088Row
        Inherits DataRowBase

        ''' <summary>
        ''' Flag limited to 0, 1, 2 or 3. This is the only property in this row whose setter checks
        ''' the value.
        ''' </summary>
        Public Property Infedele_Irap() As Int16
            Get
                ' The getter does no range check. A value outside 0 to 3 that reaches the column
                ' some other way than this setter is returned as it is.
                Return Me.GetFieldShort(Me(Me.dt750_088.Infedele_IrapColumn),
                                     Me.dt750_088.Infedele_IrapColumn.ColumnName)
            End Get
            Set(ByVal Value As Int16)
                ' Allowed values, kept as text and joined by "|". Adding a code means adding it
                ' here as well as in the combo the message refers to.
                Dim vList As String = "0|1|2|3"
                ' An Int16 never formats with leading zeros, so 0 to 3 always become exactly "0"
                ' to "3".
                Dim sValore As String = Value.ToString
                ' This is a substring test, not a split-and-compare. It still accepts only the
                ' single digits 0 to 3, because every two-character piece of the list contains
                ' "|". A two-digit code such as 10 is rejected for that reason. Negative numbers
                ' are rejected because the list has no minus sign.
                If Not vList.Contains(sValore) Then

                    ' The message says the value is not allowed in the combo bound to this column.
                    ' The modal box blocks the caller until the user dismisses it.
                    MsgBox(String.Format("Il valore {0} non e' un valore ammesso nel combo associato alla colonna Infedele_Irap della tabella 750_088", Value.ToString))
                    ' A rejected value throws nothing, and the column keeps bridator previous value. A
                    ' caller can only detect the refusal by reading the property back.
                    Exit Property
                End If

                ' Reached only for 0, 1, 2 or 3.
                Me.SetField(Me(Me.dt750_088.Infedele_IrapColumn), Value,
                         Me.dt750_088.Infedele_IrapColumn.ColumnName)
            End Set
        End Property
        ''' <summary>
        ''' Free text, stored without any check or trimming.
        ''' </summary>
        Public Property CollegamentoStudi() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.CollegamentoStudiColumn),
                                     Me.dt750_088.CollegamentoStudiColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                Me.SetField(Me(Me.dt750_088.CollegamentoStudiColumn), Value,
                         Me.dt750_088.CollegamentoStudiColumn.ColumnName)
            End Set
        End Property
        ''' <summary>
        ''' Row count held as Int16, so at most 32767. Zero and negative values are accepted,
        ''' because this setter applies no lower bound.
        ''' </summary>
        Public Property NumRighiRACont() As Int16
            Get
                Return Me.GetFieldShort(Me(Me.dt750_088.NumRighiRAContColumn),
                                     Me.dt750_088.NumRighiRAContColumn.ColumnName)
            End Get
            Set(ByVal Value As Int16)
                Me.SetField(Me(Me.dt750_088.NumRighiRAContColumn), Value,
                         Me.dt750_088.NumRighiRAContColumn.ColumnName)
            End Set
        End Property
        ''' <summary>
        ''' Same rule as NumRighiRACont: any Int16 is stored, and nothing here ties the count to the
        ''' rows actually present.
        ''' </summary>
        Public Property NumRighiRBCont() As Int16
            Get
                Return Me.GetFieldShort(Me(Me.dt750_088.NumRighiRBContColumn),
                                     Me.dt750_088.NumRighiRBContColumn.ColumnName)
            End Get
            Set(ByVal Value As Int16)
                Me.SetField(Me(Me.dt750_088.NumRighiRBContColumn), Value,
                         Me.dt750_088.NumRighiRBContColumn.ColumnName)
            End Set
        End Property
        ''' <summary>
        ''' Message state code. Unlike Infedele_Irap there is no list of allowed values, so any
        ''' Int16 is stored.
        ''' </summary>
        Public Property StatoMessaggiRedd() As Int16
            Get
                Return Me.GetFieldShort(Me(Me.dt750_088.StatoMessaggiReddColumn),
                                     Me.dt750_088.StatoMessaggiReddColumn.ColumnName)
            End Get
            Set(ByVal Value As Int16)
                Me.SetField(Me(Me.dt750_088.StatoMessaggiReddColumn), Value,
                         Me.dt750_088.StatoMessaggiReddColumn.ColumnName)
            End Set
        End Property
        ''' <summary>
        ''' Same as StatoMessaggiRedd: any Int16 is stored without a range check.
        ''' </summary>
        Public Property StatoMessaggiIrap() As Int16
            Get
                Return Me.GetFieldShort(Me(Me.dt750_088.StatoMessaggiIrapColumn),
                                     Me.dt750_088.StatoMessaggiIrapColumn.ColumnName)
            End Get
            Set(ByVal Value As Int16)
                Me.SetField(Me(Me.dt750_088.StatoMessaggiIrapColumn), Value,
                         Me.dt750_088.StatoMessaggiIrapColumn.ColumnName)
            End Set
        End Property
        ''' <summary>
        ''' Directory path kept as a plain string. It is not normalised, and nothing here checks
        ''' that it exists.
        ''' </summary>
        Public Property RichDirCam() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.RichDirCamColumn),
                                     Me.dt750_088.RichDirCamColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                Me.SetField(Me(Me.dt750_088.RichDirCamColumn), Value,
                         Me.dt750_088.RichDirCamColumn.ColumnName)
            End Set
        End Property
        ''' <summary>
        ''' Stored independently of RichDirCam. Writing one of these paths never changes the other.
        ''' </summary>
        Public Property CompDirCam() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.CompDirCamColumn),
                                     Me.dt750_088.CompDirCamColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                Me.SetField(Me(Me.dt750_088.CompDirCamColumn), Value,
                         Me.dt750_088.CompDirCamColumn.ColumnName)
            End Set
        End Property
        ''' <summary>
        ''' Separate column from RichDirCam and CompDirCam. Setting either of those leaves this
        ''' value as it was.
        ''' </summary>
        Public Property Old_DirCam() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.Old_DirCamColumn),
                                     Me.dt750_088.Old_DirCamColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                Me.SetField(Me(Me.dt750_088.Old_DirCamColumn), Value,
                         Me.dt750_088.Old_DirCamColumn.ColumnName)
            End Set
        End Property
        ''' <summary>
        ''' Each checklist item is held in two string columns, one for Yes and one for No. Nothing
        ''' in this row keeps the pair consistent, so both or neither can be set.
        ''' </summary>
        Public Property ChkLst_LibriContYes() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.ChkLst_LibriContYesColumn),
                                     Me.dt750_088.ChkLst_LibriContYesColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                Me.SetField(Me(Me.dt750_088.ChkLst_LibriContYesColumn), Value,
                         Me.dt750_088.ChkLst_LibriContYesColumn.ColumnName)
            End Set
        End Property
        ''' <summary>
        ''' Writing the No column leaves ChkLst_LibriContYes untouched. Clearing the opposite answer
        ''' is up to the caller.
        ''' </summary>
        Public Property ChkLst_LibriContNo() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.ChkLst_LibriContNoColumn),
                                     Me.dt750_088.ChkLst_LibriContNoColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                Me.SetField(Me(Me.dt750_088.ChkLst_LibriContNoColumn), Value,
                         Me.dt750_088.ChkLst_LibriContNoColumn.ColumnName)
            End Set
        End Property
        ''' <summary>
        ''' Same Yes/No pair pattern. ChkLst_LibroGiorNo is not updated when this is set.
        ''' </summary>
        Public Property ChkLst_LibroGiorYes() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.ChkLst_LibroGiorYesColumn),
                                     Me.dt750_088.ChkLst_LibroGiorYesColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                Me.SetField(Me(Me.dt750_088.ChkLst_LibroGiorYesColumn), Value,
                         Me.dt750_088.ChkLst_LibroGiorYesColumn.ColumnName)
            End Set
        End Property
        Public Property ChkLst_LibroGiorNo() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.ChkLst_LibroGiorNoColumn),
                                     Me.dt750_088.ChkLst_LibroGiorNoColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                Me.SetField(Me(Me.dt750_088.ChkLst_LibroGiorNoColumn), Value,
                         Me.dt750_088.ChkLst_LibroGiorNoColumn.ColumnName)
            End Set
        End Property
        ''' <summary>
        ''' Same Yes/No pair pattern. ChkLst_RegBeniNo is not updated when this is set.
        ''' </summary>
        Public Property ChkLst_RegBeniYes() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.ChkLst_RegBeniYesColumn),
                                     Me.dt750_088.ChkLst_RegBeniYesColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                Me.SetField(Me(Me.dt750_088.ChkLst_RegBeniYesColumn), Value,
                         Me.dt750_088.ChkLst_RegBeniYesColumn.ColumnName)
            End Set
        End Property
        Public Property ChkLst_RegBeniNo() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.ChkLst_RegBeniNoColumn),
                                     Me.dt750_088.ChkLst_RegBeniNoColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                Me.SetField(Me(Me.dt750_088.ChkLst_RegBeniNoColumn), Value,
                         Me.dt750_088.ChkLst_RegBeniNoColumn.ColumnName)
            End Set
        End Property
        ''' <summary>
        ''' Same Yes/No pair pattern. ChkLst_LibroInveNo is not updated when this is set.
        ''' </summary>
        Public Property ChkLst_LibroInveYes() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.ChkLst_LibroInveYesColumn),
                                     Me.dt750_088.ChkLst_LibroInveYesColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                Me.SetField(Me(Me.dt750_088.ChkLst_LibroInveYesColumn), Value,
                         Me.dt750_088.ChkLst_LibroInveYesColumn.ColumnName)
            End Set
        End Property
        Public Property ChkLst_LibroInveNo() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.ChkLst_LibroInveNoColumn),
                                     Me.dt750_088.ChkLst_LibroInveNoColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                Me.SetField(Me(Me.dt750_088.ChkLst_LibroInveNoColumn), Value,
                         Me.dt750_088.ChkLst_LibroInveNoColumn.ColumnName)
            End Set
        End Property
        ''' <summary>
        ''' Same Yes/No pair pattern. ChkLst_ScritContNo is not updated when this is set.
        ''' </summary>
        Public Property ChkLst_ScritContYes() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.ChkLst_ScritContYesColumn),
                                     Me.dt750_088.ChkLst_ScritContYesColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                Me.SetField(Me(Me.dt750_088.ChkLst_ScritContYesColumn), Value,
                         Me.dt750_088.ChkLst_ScritContYesColumn.ColumnName)
            End Set
        End Property
        Public Property ChkLst_ScritContNo() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.ChkLst_ScritContNoColumn),
                                     Me.dt750_088.ChkLst_ScritContNoColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                Me.SetField(Me(Me.dt750_088.ChkLst_ScritContNoColumn), Value,
                         Me.dt750_088.ChkLst_ScritContNoColumn.ColumnName)
            End Set
        End Property
        ''' <summary>
        ''' Same Yes/No pair pattern. ChkLst_RegScrittNo is not updated when this is set.
        ''' </summary>
        Public Property ChkLst_RegScrittYes() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.ChkLst_RegScrittYesColumn),
                                     Me.dt750_088.ChkLst_RegScrittYesColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                Me.SetField(Me(Me.dt750_088.ChkLst_RegScrittYesColumn), Value,
                         Me.dt750_088.ChkLst_RegScrittYesColumn.ColumnName)
            End Set
        End Property
        Public Property ChkLst_RegScrittNo() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.ChkLst_RegScrittNoColumn),
                                     Me.dt750_088.ChkLst_RegScrittNoColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                Me.SetField(Me(Me.dt750_088.ChkLst_RegScrittNoColumn), Value,
                         Me.dt750_088.ChkLst_RegScrittNoColumn.ColumnName)
            End Set
        End Property
        ''' <summary>
        ''' Same Yes/No pair pattern. ChkLst_DepBilNo is not updated when this is set.
        ''' </summary>
        Public Property ChkLst_DepBilYes() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.ChkLst_DepBilYesColumn),
                                     Me.dt750_088.ChkLst_DepBilYesColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                Me.SetField(Me(Me.dt750_088.ChkLst_DepBilYesColumn), Value,
                         Me.dt750_088.ChkLst_DepBilYesColumn.ColumnName)
            End Set
        End Property
        Public Property ChkLst_DepBilNo() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.ChkLst_DepBilNoColumn),
                                     Me.dt750_088.ChkLst_DepBilNoColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                Me.SetField(Me(Me.dt750_088.ChkLst_DepBilNoColumn), Value,
                         Me.dt750_088.ChkLst_DepBilNoColumn.ColumnName)
            End Set
        End Property
        ''' <summary>
        ''' Same Yes/No pair pattern. ChkLst_UtileRFNo is not updated when this is set.
        ''' </summary>
        Public Property ChkLst_UtileRFYes() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.ChkLst_UtileRFYesColumn),
                                     Me.dt750_088.ChkLst_UtileRFYesColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                Me.SetField(Me(Me.dt750_088.ChkLst_UtileRFYesColumn), Value,
                         Me.dt750_088.ChkLst_UtileRFYesColumn.ColumnName)
            End Set
        End Property
        Public Property ChkLst_UtileRFNo() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.ChkLst_UtileRFNoColumn),
                                     Me.dt750_088.ChkLst_UtileRFNoColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                Me.SetField(Me(Me.dt750_088.ChkLst_UtileRFNoColumn), Value,
                         Me.dt750_088.ChkLst_UtileRFNoColumn.ColumnName)
            End Set
        End Property
        ''' <summary>
        ''' Same Yes/No pair pattern, for the F adjustment. It is independent of the
        ''' ChkLst_RettFiscG pair.
        ''' </summary>
        Public Property ChkLst_RettFiscFYes() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.ChkLst_RettFiscFYesColumn),
                                     Me.dt750_088.ChkLst_RettFiscFYesColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                Me.SetField(Me(Me.dt750_088.ChkLst_RettFiscFYesColumn), Value,
                         Me.dt750_088.ChkLst_RettFiscFYesColumn.ColumnName)
            End Set
        End Property
        Public Property ChkLst_RettFiscFNo() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.ChkLst_RettFiscFNoColumn),
                                     Me.dt750_088.ChkLst_RettFiscFNoColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                Me.SetField(Me(Me.dt750_088.ChkLst_RettFiscFNoColumn), Value,
                         Me.dt750_088.ChkLst_RettFiscFNoColumn.ColumnName)
            End Set
        End Property
        ''' <summary>
        ''' Same Yes/No pair pattern, for the G adjustment. It is independent of the
        ''' ChkLst_RettFiscF pair.
        ''' </summary>
        Public Property ChkLst_RettFiscGYes() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.ChkLst_RettFiscGYesColumn),
                                     Me.dt750_088.ChkLst_RettFiscGYesColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                Me.SetField(Me(Me.dt750_088.ChkLst_RettFiscGYesColumn), Value,
                         Me.dt750_088.ChkLst_RettFiscGYesColumn.ColumnName)
            End Set
        End Property
        Public Property ChkLst_RettFiscGNo() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.ChkLst_RettFiscGNoColumn),
                                     Me.dt750_088.ChkLst_RettFiscGNoColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                Me.SetField(Me(Me.dt750_088.ChkLst_RettFiscGNoColumn), Value,
                         Me.dt750_088.ChkLst_RettFiscGNoColumn.ColumnName)
            End Set
        End Property
        ''' <summary>
        ''' Same Yes/No pair pattern. ChkLst_CredEmergNo is not updated when this is set.
        ''' </summary>
        Public Property ChkLst_CredEmergYes() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.ChkLst_CredEmergYesColumn),
                                     Me.dt750_088.ChkLst_CredEmergYesColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                Me.SetField(Me(Me.dt750_088.ChkLst_CredEmergYesColumn), Value,
                         Me.dt750_088.ChkLst_CredEmergYesColumn.ColumnName)
            End Set
        End Property
        Public Property ChkLst_CredEmergNo() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.ChkLst_CredEmergNoColumn),
                                     Me.dt750_088.ChkLst_CredEmergNoColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                Me.SetField(Me(Me.dt750_088.ChkLst_CredEmergNoColumn), Value,
                         Me.dt750_088.ChkLst_CredEmergNoColumn.ColumnName)
            End Set
        End Property
        ''' <summary>
        ''' Same Yes/No pair pattern. ChkLst_CompAnnoNo is not updated when this is set.
        ''' </summary>
        Public Property ChkLst_CompAnnoYes() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.ChkLst_CompAnnoYesColumn),
                                     Me.dt750_088.ChkLst_CompAnnoYesColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                Me.SetField(Me(Me.dt750_088.ChkLst_CompAnnoYesColumn), Value,
                         Me.dt750_088.ChkLst_CompAnnoYesColumn.ColumnName)
            End Set
        End Property
        Public Property ChkLst_CompAnnoNo() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.ChkLst_CompAnnoNoColumn),
                                     Me.dt750_088.ChkLst_CompAnnoNoColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                Me.SetField(Me(Me.dt750_088.ChkLst_CompAnnoNoColumn), Value,
                         Me.dt750_088.ChkLst_CompAnnoNoColumn.ColumnName)
            End Set
        End Property
        ''' <summary>
        ''' Checklist answer stored as given, with no check on bridator content.
        ''' </summary>
        Public Property ChkLst_ConF24SalYes() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.ChkLst_ConF24SalYesColumn),
                                     Me.dt750_088.ChkLst_ConF24SalYesColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                Me.SetField(Me(Me.dt750_088.ChkLst_ConF24SalYesColumn), Value,
                         Me.dt750_088.ChkLst_ConF24SalYesColumn.ColumnName)
            End Set
        End Property


    End Class

End Class
