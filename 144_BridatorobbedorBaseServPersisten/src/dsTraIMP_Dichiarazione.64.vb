Partial Public Class dsTraIMP_Dichiarazione
    Inherits Bridator.Framework.Base.Serv_DefBase.DataSetBase

    Partial Public Class _IMP_088Row
        Inherits Bridator.Framework.Base.Serv_DefBase.DataRowBase

        ''' <summary>
        ''' Each property passes the column name read from the column object itself rather than
        ''' a literal, so renaming a column in the table cannot leave a stale name here.
        ''' </summary>
        Public Property ChkLst_Altro08Cod() As String
            Get
                ' The indexer reads the row's current version, so on a Deleted row ADO.NET
                ' throws DeletedRowInaccessibleException before GetFieldString is reached. A
                ' column object from another table makes the indexer throw an
                ' ArgumentException.
                Return MyBase.GetFieldString(Me(Me.dtIMP_088.ChkLst_Altro08CodColumn), Me.dtIMP_088.ChkLst_Altro08CodColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                ' SetField gets the current stored value, the new value and the column name,
                ' all taken from this one column. It is handed no other column, and the same
                ' holds for every setter below.
                MyBase.SetField(Me(Me.dtIMP_088.ChkLst_Altro08CodColumn), value, Me.dtIMP_088.ChkLst_Altro08CodColumn.ColumnName)
            End Set
        End Property

        Public Property ChkLst_Altro08Dex() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dtIMP_088.ChkLst_Altro08DexColumn), Me.dtIMP_088.ChkLst_Altro08DexColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                MyBase.SetField(Me(Me.dtIMP_088.ChkLst_Altro08DexColumn), value, Me.dtIMP_088.ChkLst_Altro08DexColumn.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' The Yes and No flags of a checklist entry are separate text columns. Nothing in this
        ''' class ties them together, so writing one leaves the other as it was.
        ''' </summary>
        Public Property ChkLst_Altro08Yes() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dtIMP_088.ChkLst_Altro08YesColumn), Me.dtIMP_088.ChkLst_Altro08YesColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                MyBase.SetField(Me(Me.dtIMP_088.ChkLst_Altro08YesColumn), value, Me.dtIMP_088.ChkLst_Altro08YesColumn.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' This is the No column paired with ChkLst_Altro08Yes. A caller that keeps the pair
        ''' consistent must set both.
        ''' </summary>
        Public Property ChkLst_Altro08No() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dtIMP_088.ChkLst_Altro08NoColumn), Me.dtIMP_088.ChkLst_Altro08NoColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                MyBase.SetField(Me(Me.dtIMP_088.ChkLst_Altro08NoColumn), value, Me.dtIMP_088.ChkLst_Altro08NoColumn.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' The 09 entry repeats the 08 layout of Cod, Dex, Yes and No, each on bridator own column
        ''' with no link to the 08 columns.
        ''' </summary>
        Public Property ChkLst_Altro09Cod() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dtIMP_088.ChkLst_Altro09CodColumn), Me.dtIMP_088.ChkLst_Altro09CodColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                MyBase.SetField(Me(Me.dtIMP_088.ChkLst_Altro09CodColumn), value, Me.dtIMP_088.ChkLst_Altro09CodColumn.ColumnName)
            End Set
        End Property

        Public Property ChkLst_Altro09Dex() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dtIMP_088.ChkLst_Altro09DexColumn), Me.dtIMP_088.ChkLst_Altro09DexColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                MyBase.SetField(Me(Me.dtIMP_088.ChkLst_Altro09DexColumn), value, Me.dtIMP_088.ChkLst_Altro09DexColumn.ColumnName)
            End Set
        End Property

        Public Property ChkLst_Altro09Yes() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dtIMP_088.ChkLst_Altro09YesColumn), Me.dtIMP_088.ChkLst_Altro09YesColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                MyBase.SetField(Me(Me.dtIMP_088.ChkLst_Altro09YesColumn), value, Me.dtIMP_088.ChkLst_Altro09YesColumn.ColumnName)
            End Set
        End Property

        Public Property ChkLst_Altro09No() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dtIMP_088.ChkLst_Altro09NoColumn), Me.dtIMP_088.ChkLst_Altro09NoColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                MyBase.SetField(Me(Me.dtIMP_088.ChkLst_Altro09NoColumn), value, Me.dtIMP_088.ChkLst_Altro09NoColumn.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' The 10 entry follows the same four-column layout. Three entries of four columns make
        ''' twelve independent checklist properties.
        ''' </summary>
        Public Property ChkLst_Altro10Cod() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dtIMP_088.ChkLst_Altro10CodColumn), Me.dtIMP_088.ChkLst_Altro10CodColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                MyBase.SetField(Me(Me.dtIMP_088.ChkLst_Altro10CodColumn), value, Me.dtIMP_088.ChkLst_Altro10CodColumn.ColumnName)
            End Set
        End Property

        Public Property ChkLst_Altro10Dex() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dtIMP_088.ChkLst_Altro10DexColumn), Me.dtIMP_088.ChkLst_Altro10DexColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                MyBase.SetField(Me(Me.dtIMP_088.ChkLst_Altro10DexColumn), value, Me.dtIMP_088.ChkLst_Altro10DexColumn.ColumnName)
            End Set
        End Property

        Public Property ChkLst_Altro10Yes() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dtIMP_088.ChkLst_Altro10YesColumn), Me.dtIMP_088.ChkLst_Altro10YesColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                MyBase.SetField(Me(Me.dtIMP_088.ChkLst_Altro10YesColumn), value, Me.dtIMP_088.ChkLst_Altro10YesColumn.ColumnName)
            End Set
        End Property

        Public Property ChkLst_Altro10No() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dtIMP_088.ChkLst_Altro10NoColumn), Me.dtIMP_088.ChkLst_Altro10NoColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                MyBase.SetField(Me(Me.dtIMP_088.ChkLst_Altro10NoColumn), value, Me.dtIMP_088.ChkLst_Altro10NoColumn.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' This flag and NoTrasfDaF24 are stored in separate columns, and neither accessor
        ''' reads or writes the other.
        ''' </summary>
        Public Property TrasfDaF24Avvenuto() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dtIMP_088.TrasfDaF24AvvenutoColumn), Me.dtIMP_088.TrasfDaF24AvvenutoColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                MyBase.SetField(Me(Me.dtIMP_088.TrasfDaF24AvvenutoColumn), value, Me.dtIMP_088.TrasfDaF24AvvenutoColumn.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' This is the opposite flag to TrasfDaF24Avvenuto. Setting it does not clear
        ''' TrasfDaF24Avvenuto here.
        ''' </summary>
        Public Property NoTrasfDaF24() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dtIMP_088.NoTrasfDaF24Column), Me.dtIMP_088.NoTrasfDaF24Column.ColumnName)
            End Get
            Set(ByVal value As String)
                MyBase.SetField(Me(Me.dtIMP_088.NoTrasfDaF24Column), value, Me.dtIMP_088.NoTrasfDaF24Column.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' Each TRAS_ property maps to exactly one column and carries bridator flag as text. No
        ''' TRAS_ accessor depends on another, so the order in which callers set them does not
        ''' matter to this class.
        ''' </summary>
        Public Property TRAS_CONV() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dtIMP_088.TRAS_CONVColumn), Me.dtIMP_088.TRAS_CONVColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                MyBase.SetField(Me(Me.dtIMP_088.TRAS_CONVColumn), value, Me.dtIMP_088.TRAS_CONVColumn.ColumnName)
            End Set
        End Property

        Public Property TRAS_740() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dtIMP_088.TRAS_740Column), Me.dtIMP_088.TRAS_740Column.ColumnName)
            End Get
            Set(ByVal value As String)
                MyBase.SetField(Me(Me.dtIMP_088.TRAS_740Column), value, Me.dtIMP_088.TRAS_740Column.ColumnName)
            End Set
        End Property

        Public Property TRAS_750() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dtIMP_088.TRAS_750Column), Me.dtIMP_088.TRAS_750Column.ColumnName)
            End Get
            Set(ByVal value As String)
                MyBase.SetField(Me(Me.dtIMP_088.TRAS_750Column), value, Me.dtIMP_088.TRAS_750Column.ColumnName)
            End Set
        End Property

        Public Property TRAS_760() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dtIMP_088.TRAS_760Column), Me.dtIMP_088.TRAS_760Column.ColumnName)
            End Get
            Set(ByVal value As String)
                MyBase.SetField(Me(Me.dtIMP_088.TRAS_760Column), value, Me.dtIMP_088.TRAS_760Column.ColumnName)
            End Set
        End Property

        Public Property TRAS_F24() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dtIMP_088.TRAS_F24Column), Me.dtIMP_088.TRAS_F24Column.ColumnName)
            End Get
            Set(ByVal value As String)
                MyBase.SetField(Me(Me.dtIMP_088.TRAS_F24Column), value, Me.dtIMP_088.TRAS_F24Column.ColumnName)
            End Set
        End Property

        Public Property TRAS_BIL() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dtIMP_088.TRAS_BILColumn), Me.dtIMP_088.TRAS_BILColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                MyBase.SetField(Me(Me.dtIMP_088.TRAS_BILColumn), value, Me.dtIMP_088.TRAS_BILColumn.ColumnName)
            End Set
        End Property

        Public Property TRAS_IVA() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dtIMP_088.TRAS_IVAColumn), Me.dtIMP_088.TRAS_IVAColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                MyBase.SetField(Me(Me.dtIMP_088.TRAS_IVAColumn), value, Me.dtIMP_088.TRAS_IVAColumn.ColumnName)
            End Set
        End Property

        Public Property TRAS_IMP() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dtIMP_088.TRAS_IMPColumn), Me.dtIMP_088.TRAS_IMPColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                MyBase.SetField(Me(Me.dtIMP_088.TRAS_IMPColumn), value, Me.dtIMP_088.TRAS_IMPColumn.ColumnName)
            End Set
        End Property

        Public Property TRAS_STS() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dtIMP_088.TRAS_STSColumn), Me.dtIMP_088.TRAS_STSColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                MyBase.SetField(Me(Me.dtIMP_088.TRAS_STSColumn), value, Me.dtIMP_088.TRAS_STSColumn.ColumnName)
            End Set
        End Property

        Public Property TRAS_CTB() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dtIMP_088.TRAS_CTBColumn), Me.dtIMP_088.TRAS_CTBColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                MyBase.SetField(Me(Me.dtIMP_088.TRAS_CTBColumn), value, Me.dtIMP_088.TRAS_CTBColumn.ColumnName)
            End Set
        End Property

        Public Property TRAS_ANA() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dtIMP_088.TRAS_ANAColumn), Me.dtIMP_088.TRAS_ANAColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                MyBase.SetField(Me(Me.dtIMP_088.TRAS_ANAColumn), value, Me.dtIMP_088.TRAS_ANAColumn.ColumnName)
            End Set
        End Property

        Public Property TRAS_IMM() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dtIMP_088.TRAS_IMMColumn), Me.dtIMP_088.TRAS_IMMColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                MyBase.SetField(Me(Me.dtIMP_088.TRAS_IMMColumn), value, Me.dtIMP_088.TRAS_IMMColumn.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' The period bounds are kept as text, not dates. Callers must parse them, and no check
        ''' here keeps PeriodoUtDal at or before PeriodoUtAl.
        ''' </summary>
        Public Property PeriodoUtDal() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dtIMP_088.PeriodoUtDalColumn), Me.dtIMP_088.PeriodoUtDalColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                MyBase.SetField(Me(Me.dtIMP_088.PeriodoUtDalColumn), value, Me.dtIMP_088.PeriodoUtDalColumn.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' This is the end bound of the period of use, stored as text on bridator own like
        ''' PeriodoUtDal.
        ''' </summary>
        Public Property PeriodoUtAl() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dtIMP_088.PeriodoUtAlColumn), Me.dtIMP_088.PeriodoUtAlColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                MyBase.SetField(Me(Me.dtIMP_088.PeriodoUtAlColumn), value, Me.dtIMP_088.PeriodoUtAlColumn.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' This is a single text column read and written with no link to the TRAS_ flags.
        ''' </summary>
        Public Property SoloUnico() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dtIMP_088.SoloUnicoColumn), Me.dtIMP_088.SoloUnicoColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                MyBase.SetField(Me(Me.dtIMP_088.SoloUnicoColumn), value, Me.dtIMP_088.SoloUnicoColumn.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' The C_Old markers are text columns like the rest. This class gives their values no
        ''' meaning and checks no allowed set.
        ''' </summary>
        Public Property C_OldImpostazioni() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dtIMP_088.C_OldImpostazioniColumn), Me.dtIMP_088.C_OldImpostazioniColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                MyBase.SetField(Me(Me.dtIMP_088.C_OldImpostazioniColumn), value, Me.dtIMP_088.C_OldImpostazioniColumn.ColumnName)
            End Set
        End Property

        Public Property C_OldAnagrafica() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dtIMP_088.C_OldAnagraficaColumn), Me.dtIMP_088.C_OldAnagraficaColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                MyBase.SetField(Me(Me.dtIMP_088.C_OldAnagraficaColumn), value, Me.dtIMP_088.C_OldAnagraficaColumn.ColumnName)
            End Set
        End Property

        Public Property C_OldPlusPatr() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dtIMP_088.C_OldPlusPatrColumn), Me.dtIMP_088.C_OldPlusPatrColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                MyBase.SetField(Me(Me.dtIMP_088.C_OldPlusPatrColumn), value, Me.dtIMP_088.C_OldPlusPatrColumn.ColumnName)
            End Set
        End Property

        Public Property C_OldSoprAtt() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dtIMP_088.C_OldSoprAttColumn), Me.dtIMP_088.C_OldSoprAttColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                MyBase.SetField(Me(Me.dtIMP_088.C_OldSoprAttColumn), value, Me.dtIMP_088.C_OldSoprAttColumn.ColumnName)
            End Set
        End Property

        Public Property C_OldSpeEs() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dtIMP_088.C_OldSpeEsColumn), Me.dtIMP_088.C_OldSpeEsColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                MyBase.SetField(Me(Me.dtIMP_088.C_OldSpeEsColumn), value, Me.dtIMP_088.C_OldSpeEsColumn.ColumnName)
            End Set
        End Property

    End Class

End Class
