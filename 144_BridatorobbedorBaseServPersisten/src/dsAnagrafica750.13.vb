Imports Bridator.Framework.Base.Serv_DefBase
Imports Microsoft.VisualBasic

Partial Public Class dsAnagrafica750
    Inherits Bridator.Framework.Base.Serv_DefBase.DataSetBase
    Partial Public Class _750_088Row
        Inherits Bridator.Framework.Base.Serv_DefBase.DataRowBase
#Region " Accesso ai campi "
        ''' <summary>
        ''' Row counts are Short, so they hold at most 32767. Unlike the misstatement flags,
        ''' they get no range check here, so negative values are stored as given.
        ''' </summary>
        Public Property NumRighiXSezIV() As Short
            Get
                Return Me.GetFieldShort(Me.Item(Me.dt750_088.NumRighiXSezIVColumn), Me.dt750_088.NumRighiXSezIVColumn.ColumnName)
            End Get
            Set(ByVal value As Short)
                Me.SetField(Of Short)(Me.Item(Me.dt750_088.NumRighiXSezIVColumn), value, Me.dt750_088.NumRighiXSezIVColumn.ColumnName)
            End Set
        End Property
        ''' <summary>
        ''' The getter applies no range check and returns whatever the column holds. Only the
        ''' setter enforces 0 to 3.
        ''' </summary>
        Public Property Infedele() As Short
            Get
                Return Me.GetFieldShort(Me.Item(Me.dt750_088.InfedeleColumn), Me.dt750_088.InfedeleColumn.ColumnName)
            End Get
            Set(ByVal value As Short)
                ' This is a substring search on the pipe-separated list, not a split. It still
                ' admits only 0, 1, 2 and 3, because a Short's text never contains a pipe, and
                ' any other number gives text that does not appear as one piece in the list.
                ' For example, 12 gives "12" while the list has "1|2", and -1 gives "-1".
                If Not "0|1|2|3".Contains(value.ToString()) Then
                    ' MsgBox shows a modal box and blocks the calling thread until the user
                    ' closes it. The text names the column so the user can tell which of the
                    ' two flags rejected the value.
                    MsgBox(String.Format("Il valore {0} non e' un valore ammesso nel combo associato alla colonna Infedele della tabella 750_088", value.ToString()))
                    ' Exit Property leaves the stored value unchanged and raises no error. A
                    ' caller that assigns 5 sees no failure and reads back the earlier value
                    ' afterwards.
                    Exit Property
                End If
                ' Only 0 to 3 get here, so this property never writes any other value. A write
                ' made directly to the row item bypasses the check, because the check lives
                ' only in this setter.
                Me.SetField(Of Short)(Me.Item(Me.dt750_088.InfedeleColumn), value, Me.dt750_088.InfedeleColumn.ColumnName)
            End Set
        End Property
        ''' <summary>
        ''' As with Infedele, the getter returns the stored value without checking it against 0
        ''' to 3.
        ''' </summary>
        Public Property Infedele_Irap() As Short
            Get
                Return Me.GetFieldShort(Me.Item(Me.dt750_088.Infedele_IrapColumn), Me.dt750_088.Infedele_IrapColumn.ColumnName)
            End Get
            Set(ByVal value As Short)
                ' This uses the same substring rule as Infedele, so only 0 to 3 pass. Any
                ' other value is reported and dropped, and the column keeps bridator previous
                ' content.
                If Not "0|1|2|3".Contains(value.ToString()) Then
                    MsgBox(String.Format("Il valore {0} non e' un valore ammesso nel combo associato alla colonna Infedele_Irap della tabella 750_088", value.ToString()))
                    Exit Property
                End If
                Me.SetField(Of Short)(Me.Item(Me.dt750_088.Infedele_IrapColumn), value, Me.dt750_088.Infedele_IrapColumn.ColumnName)
            End Set
        End Property
        Public Property CollegamentoStudi() As String
            Get
                Return Me.GetFieldString(Me.Item(Me.dt750_088.CollegamentoStudiColumn), Me.dt750_088.CollegamentoStudiColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                Me.SetField(Of String)(Me.Item(Me.dt750_088.CollegamentoStudiColumn), value, Me.dt750_088.CollegamentoStudiColumn.ColumnName)
            End Set
        End Property
        Public Property NumRighiRACont() As Short
            Get
                Return Me.GetFieldShort(Me.Item(Me.dt750_088.NumRighiRAContColumn), Me.dt750_088.NumRighiRAContColumn.ColumnName)
            End Get
            Set(ByVal value As Short)
                Me.SetField(Of Short)(Me.Item(Me.dt750_088.NumRighiRAContColumn), value, Me.dt750_088.NumRighiRAContColumn.ColumnName)
            End Set
        End Property
        Public Property NumRighiRBCont() As Short
            Get
                Return Me.GetFieldShort(Me.Item(Me.dt750_088.NumRighiRBContColumn), Me.dt750_088.NumRighiRBContColumn.ColumnName)
            End Get
            Set(ByVal value As Short)
                Me.SetField(Of Short)(Me.Item(Me.dt750_088.NumRighiRBContColumn), value, Me.dt750_088.NumRighiRBContColumn.ColumnName)
            End Set
        End Property
        ''' <summary>
        ''' Message states are stored without the 0 to 3 check used by the misstatement flags,
        ''' so any Short is accepted.
        ''' </summary>
        Public Property StatoMessaggiRedd() As Short
            Get
                Return Me.GetFieldShort(Me.Item(Me.dt750_088.StatoMessaggiReddColumn), Me.dt750_088.StatoMessaggiReddColumn.ColumnName)
            End Get
            Set(ByVal value As Short)
                Me.SetField(Of Short)(Me.Item(Me.dt750_088.StatoMessaggiReddColumn), value, Me.dt750_088.StatoMessaggiReddColumn.ColumnName)
            End Set
        End Property
        Public Property StatoMessaggiIrap() As Short
            Get
                Return Me.GetFieldShort(Me.Item(Me.dt750_088.StatoMessaggiIrapColumn), Me.dt750_088.StatoMessaggiIrapColumn.ColumnName)
            End Get
            Set(ByVal value As Short)
                Me.SetField(Of Short)(Me.Item(Me.dt750_088.StatoMessaggiIrapColumn), value, Me.dt750_088.StatoMessaggiIrapColumn.ColumnName)
            End Set
        End Property
        ''' <summary>
        ''' Directory paths are stored as plain strings. Nothing here checks that a path exists
        ''' or is well formed.
        ''' </summary>
        Public Property RichDirCam() As String
            Get
                Return Me.GetFieldString(Me.Item(Me.dt750_088.RichDirCamColumn), Me.dt750_088.RichDirCamColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                Me.SetField(Of String)(Me.Item(Me.dt750_088.RichDirCamColumn), value, Me.dt750_088.RichDirCamColumn.ColumnName)
            End Set
        End Property
        ''' <summary>
        ''' This goes to bridator own column, separate from RichDirCam and Old_DirCam. Writing one of
        ''' the three never updates the others.
        ''' </summary>
        Public Property CompDirCam() As String
            Get
                Return Me.GetFieldString(Me.Item(Me.dt750_088.CompDirCamColumn), Me.dt750_088.CompDirCamColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                Me.SetField(Of String)(Me.Item(Me.dt750_088.CompDirCamColumn), value, Me.dt750_088.CompDirCamColumn.ColumnName)
            End Set
        End Property
        Public Property Old_DirCam() As String
            Get
                Return Me.GetFieldString(Me.Item(Me.dt750_088.Old_DirCamColumn), Me.dt750_088.Old_DirCamColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                Me.SetField(Of String)(Me.Item(Me.dt750_088.Old_DirCamColumn), value, Me.dt750_088.Old_DirCamColumn.ColumnName)
            End Set
        End Property
        ''' <summary>
        ''' Each checklist answer is split into a Yes column and a No column, both held as
        ''' strings. Each setter writes only bridator own column, so setting one side never clears
        ''' the other. Keeping a pair consistent is up to the caller.
        ''' </summary>
        Public Property ChkLst_LibriContYes() As String
            Get
                Return Me.GetFieldString(Me.Item(Me.dt750_088.ChkLst_LibriContYesColumn), Me.dt750_088.ChkLst_LibriContYesColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                Me.SetField(Of String)(Me.Item(Me.dt750_088.ChkLst_LibriContYesColumn), value, Me.dt750_088.ChkLst_LibriContYesColumn.ColumnName)
            End Set
        End Property
        Public Property ChkLst_LibriContNo() As String
            Get
                Return Me.GetFieldString(Me.Item(Me.dt750_088.ChkLst_LibriContNoColumn), Me.dt750_088.ChkLst_LibriContNoColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                Me.SetField(Of String)(Me.Item(Me.dt750_088.ChkLst_LibriContNoColumn), value, Me.dt750_088.ChkLst_LibriContNoColumn.ColumnName)
            End Set
        End Property
        Public Property ChkLst_LibroGiorYes() As String
            Get
                Return Me.GetFieldString(Me.Item(Me.dt750_088.ChkLst_LibroGiorYesColumn), Me.dt750_088.ChkLst_LibroGiorYesColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                Me.SetField(Of String)(Me.Item(Me.dt750_088.ChkLst_LibroGiorYesColumn), value, Me.dt750_088.ChkLst_LibroGiorYesColumn.ColumnName)
            End Set
        End Property
        Public Property ChkLst_LibroGiorNo() As String
            Get
                Return Me.GetFieldString(Me.Item(Me.dt750_088.ChkLst_LibroGiorNoColumn), Me.dt750_088.ChkLst_LibroGiorNoColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                Me.SetField(Of String)(Me.Item(Me.dt750_088.ChkLst_LibroGiorNoColumn), value, Me.dt750_088.ChkLst_LibroGiorNoColumn.ColumnName)
            End Set
        End Property
        Public Property ChkLst_RegBeniYes() As String
            Get
                Return Me.GetFieldString(Me.Item(Me.dt750_088.ChkLst_RegBeniYesColumn), Me.dt750_088.ChkLst_RegBeniYesColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                Me.SetField(Of String)(Me.Item(Me.dt750_088.ChkLst_RegBeniYesColumn), value, Me.dt750_088.ChkLst_RegBeniYesColumn.ColumnName)
            End Set
        End Property
        Public Property ChkLst_RegBeniNo() As String
            Get
                Return Me.GetFieldString(Me.Item(Me.dt750_088.ChkLst_RegBeniNoColumn), Me.dt750_088.ChkLst_RegBeniNoColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                Me.SetField(Of String)(Me.Item(Me.dt750_088.ChkLst_RegBeniNoColumn), value, Me.dt750_088.ChkLst_RegBeniNoColumn.ColumnName)
            End Set
        End Property
        Public Property ChkLst_LibroInveYes() As String
            Get
                Return Me.GetFieldString(Me.Item(Me.dt750_088.ChkLst_LibroInveYesColumn), Me.dt750_088.ChkLst_LibroInveYesColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                Me.SetField(Of String)(Me.Item(Me.dt750_088.ChkLst_LibroInveYesColumn), value, Me.dt750_088.ChkLst_LibroInveYesColumn.ColumnName)
            End Set
        End Property
        Public Property ChkLst_LibroInveNo() As String
            Get
                Return Me.GetFieldString(Me.Item(Me.dt750_088.ChkLst_LibroInveNoColumn), Me.dt750_088.ChkLst_LibroInveNoColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                Me.SetField(Of String)(Me.Item(Me.dt750_088.ChkLst_LibroInveNoColumn), value, Me.dt750_088.ChkLst_LibroInveNoColumn.ColumnName)
            End Set
        End Property
        Public Property ChkLst_ScritContYes() As String
            Get
                Return Me.GetFieldString(Me.Item(Me.dt750_088.ChkLst_ScritContYesColumn), Me.dt750_088.ChkLst_ScritContYesColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                Me.SetField(Of String)(Me.Item(Me.dt750_088.ChkLst_ScritContYesColumn), value, Me.dt750_088.ChkLst_ScritContYesColumn.ColumnName)
            End Set
        End Property
        Public Property ChkLst_ScritContNo() As String
            Get
                Return Me.GetFieldString(Me.Item(Me.dt750_088.ChkLst_ScritContNoColumn), Me.dt750_088.ChkLst_ScritContNoColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                Me.SetField(Of String)(Me.Item(Me.dt750_088.ChkLst_ScritContNoColumn), value, Me.dt750_088.ChkLst_ScritContNoColumn.ColumnName)
            End Set
        End Property
        Public Property ChkLst_RegScrittYes() As String
            Get
                Return Me.GetFieldString(Me.Item(Me.dt750_088.ChkLst_RegScrittYesColumn), Me.dt750_088.ChkLst_RegScrittYesColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                Me.SetField(Of String)(Me.Item(Me.dt750_088.ChkLst_RegScrittYesColumn), value, Me.dt750_088.ChkLst_RegScrittYesColumn.ColumnName)
            End Set
        End Property
        Public Property ChkLst_RegScrittNo() As String
            Get
                Return Me.GetFieldString(Me.Item(Me.dt750_088.ChkLst_RegScrittNoColumn), Me.dt750_088.ChkLst_RegScrittNoColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                Me.SetField(Of String)(Me.Item(Me.dt750_088.ChkLst_RegScrittNoColumn), value, Me.dt750_088.ChkLst_RegScrittNoColumn.ColumnName)
            End Set
        End Property
        Public Property ChkLst_DepBilYes() As String
            Get
                Return Me.GetFieldString(Me.Item(Me.dt750_088.ChkLst_DepBilYesColumn), Me.dt750_088.ChkLst_DepBilYesColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                Me.SetField(Of String)(Me.Item(Me.dt750_088.ChkLst_DepBilYesColumn), value, Me.dt750_088.ChkLst_DepBilYesColumn.ColumnName)
            End Set
        End Property
        Public Property ChkLst_DepBilNo() As String
            Get
                Return Me.GetFieldString(Me.Item(Me.dt750_088.ChkLst_DepBilNoColumn), Me.dt750_088.ChkLst_DepBilNoColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                Me.SetField(Of String)(Me.Item(Me.dt750_088.ChkLst_DepBilNoColumn), value, Me.dt750_088.ChkLst_DepBilNoColumn.ColumnName)
            End Set
        End Property
        Public Property ChkLst_UtileRFYes() As String
            Get
                Return Me.GetFieldString(Me.Item(Me.dt750_088.ChkLst_UtileRFYesColumn), Me.dt750_088.ChkLst_UtileRFYesColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                Me.SetField(Of String)(Me.Item(Me.dt750_088.ChkLst_UtileRFYesColumn), value, Me.dt750_088.ChkLst_UtileRFYesColumn.ColumnName)
            End Set
        End Property
        Public Property ChkLst_UtileRFNo() As String
            Get
                Return Me.GetFieldString(Me.Item(Me.dt750_088.ChkLst_UtileRFNoColumn), Me.dt750_088.ChkLst_UtileRFNoColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                Me.SetField(Of String)(Me.Item(Me.dt750_088.ChkLst_UtileRFNoColumn), value, Me.dt750_088.ChkLst_UtileRFNoColumn.ColumnName)
            End Set
        End Property
        Public Property ChkLst_RettFiscFYes() As String
            Get
                Return Me.GetFieldString(Me.Item(Me.dt750_088.ChkLst_RettFiscFYesColumn), Me.dt750_088.ChkLst_RettFiscFYesColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                Me.SetField(Of String)(Me.Item(Me.dt750_088.ChkLst_RettFiscFYesColumn), value, Me.dt750_088.ChkLst_RettFiscFYesColumn.ColumnName)
            End Set
        End Property
        Public Property ChkLst_RettFiscFNo() As String
            Get
                Return Me.GetFieldString(Me.Item(Me.dt750_088.ChkLst_RettFiscFNoColumn), Me.dt750_088.ChkLst_RettFiscFNoColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                Me.SetField(Of String)(Me.Item(Me.dt750_088.ChkLst_RettFiscFNoColumn), value, Me.dt750_088.ChkLst_RettFiscFNoColumn.ColumnName)
            End Set
        End Property
        Public Property ChkLst_RettFiscGYes() As String
            Get
                Return Me.GetFieldString(Me.Item(Me.dt750_088.ChkLst_RettFiscGYesColumn), Me.dt750_088.ChkLst_RettFiscGYesColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                Me.SetField(Of String)(Me.Item(Me.dt750_088.ChkLst_RettFiscGYesColumn), value, Me.dt750_088.ChkLst_RettFiscGYesColumn.ColumnName)
            End Set
        End Property
        Public Property ChkLst_RettFiscGNo() As String
            Get
                Return Me.GetFieldString(Me.Item(Me.dt750_088.ChkLst_RettFiscGNoColumn), Me.dt750_088.ChkLst_RettFiscGNoColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                Me.SetField(Of String)(Me.Item(Me.dt750_088.ChkLst_RettFiscGNoColumn), value, Me.dt750_088.ChkLst_RettFiscGNoColumn.ColumnName)
            End Set
        End Property
        Public Property ChkLst_CredEmergYes() As String
            Get
                Return Me.GetFieldString(Me.Item(Me.dt750_088.ChkLst_CredEmergYesColumn), Me.dt750_088.ChkLst_CredEmergYesColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                Me.SetField(Of String)(Me.Item(Me.dt750_088.ChkLst_CredEmergYesColumn), value, Me.dt750_088.ChkLst_CredEmergYesColumn.ColumnName)
            End Set
        End Property
        Public Property ChkLst_CredEmergNo() As String
            Get
                Return Me.GetFieldString(Me.Item(Me.dt750_088.ChkLst_CredEmergNoColumn), Me.dt750_088.ChkLst_CredEmergNoColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                Me.SetField(Of String)(Me.Item(Me.dt750_088.ChkLst_CredEmergNoColumn), value, Me.dt750_088.ChkLst_CredEmergNoColumn.ColumnName)
            End Set
        End Property
        Public Property ChkLst_CompAnnoYes() As String
            Get
                Return Me.GetFieldString(Me.Item(Me.dt750_088.ChkLst_CompAnnoYesColumn), Me.dt750_088.ChkLst_CompAnnoYesColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                Me.SetField(Of String)(Me.Item(Me.dt750_088.ChkLst_CompAnnoYesColumn), value, Me.dt750_088.ChkLst_CompAnnoYesColumn.ColumnName)
            End Set
        End Property
#End Region
    End Class


End Class
