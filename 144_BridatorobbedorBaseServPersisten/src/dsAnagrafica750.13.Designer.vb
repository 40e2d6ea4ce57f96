Option Strict Off
Option Explicit On

Imports Bridator.Framework.Base.Serv_DefBase

Partial Public Class dsAnagrafica750
    Inherits DataSetBase

    Partial Public Class _750_088Row
        Inherits DataRowBase

        Public Property ChkLst_ConvUnNec() As String
            Get
                Return GetFieldString(Me(Me.dt750_088.ChkLst_ConvUnNecColumn), Me.dt750_088.ChkLst_ConvUnNecColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                SetField(Me(Me.dt750_088.ChkLst_ConvUnNecColumn), value, Me.dt750_088.ChkLst_ConvUnNecColumn.ColumnName)
            End Set
        End Property

        Public Property ChkLst_AnagYes() As String
            Get
                Return GetFieldString(Me(Me.dt750_088.ChkLst_AnagYesColumn), Me.dt750_088.ChkLst_AnagYesColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                SetField(Me(Me.dt750_088.ChkLst_AnagYesColumn), value, Me.dt750_088.ChkLst_AnagYesColumn.ColumnName)
            End Set
        End Property

        Public Property ChkLst_AnagNo() As String
            Get
                Return GetFieldString(Me(Me.dt750_088.ChkLst_AnagNoColumn), Me.dt750_088.ChkLst_AnagNoColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                SetField(Me(Me.dt750_088.ChkLst_AnagNoColumn), value, Me.dt750_088.ChkLst_AnagNoColumn.ColumnName)
            End Set
        End Property

        Public Property ChkLst_AnagUnNec() As String
            Get
                Return GetFieldString(Me(Me.dt750_088.ChkLst_AnagUnNecColumn), Me.dt750_088.ChkLst_AnagUnNecColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                SetField(Me(Me.dt750_088.ChkLst_AnagUnNecColumn), value, Me.dt750_088.ChkLst_AnagUnNecColumn.ColumnName)
            End Set
        End Property

        Public Property ChkLst_RappYes() As String
            Get
                Return GetFieldString(Me(Me.dt750_088.ChkLst_RappYesColumn), Me.dt750_088.ChkLst_RappYesColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                SetField(Me(Me.dt750_088.ChkLst_RappYesColumn), value, Me.dt750_088.ChkLst_RappYesColumn.ColumnName)
            End Set
        End Property

        Public Property ChkLst_RappNo() As String
            Get
                Return GetFieldString(Me(Me.dt750_088.ChkLst_RappNoColumn), Me.dt750_088.ChkLst_RappNoColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                SetField(Me(Me.dt750_088.ChkLst_RappNoColumn), value, Me.dt750_088.ChkLst_RappNoColumn.ColumnName)
            End Set
        End Property

        Public Property ChkLst_RappUnNec() As String
            Get
                Return GetFieldString(Me(Me.dt750_088.ChkLst_RappUnNecColumn), Me.dt750_088.ChkLst_RappUnNecColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                SetField(Me(Me.dt750_088.ChkLst_RappUnNecColumn), value, Me.dt750_088.ChkLst_RappUnNecColumn.ColumnName)
            End Set
        End Property

        Public Property ChkLst_AmmYes() As String
            Get
                Return GetFieldString(Me(Me.dt750_088.ChkLst_AmmYesColumn), Me.dt750_088.ChkLst_AmmYesColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                SetField(Me(Me.dt750_088.ChkLst_AmmYesColumn), value, Me.dt750_088.ChkLst_AmmYesColumn.ColumnName)
            End Set
        End Property

        Public Property ChkLst_AmmNo() As String
            Get
                Return GetFieldString(Me(Me.dt750_088.ChkLst_AmmNoColumn), Me.dt750_088.ChkLst_AmmNoColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                SetField(Me(Me.dt750_088.ChkLst_AmmNoColumn), value, Me.dt750_088.ChkLst_AmmNoColumn.ColumnName)
            End Set
        End Property

        Public Property ChkLst_AmmUnNec() As String
            Get
                Return GetFieldString(Me(Me.dt750_088.ChkLst_AmmUnNecColumn), Me.dt750_088.ChkLst_AmmUnNecColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                SetField(Me(Me.dt750_088.ChkLst_AmmUnNecColumn), value, Me.dt750_088.ChkLst_AmmUnNecColumn.ColumnName)
            End Set
        End Property

        Public Property ChkLst_SociYes() As String
            Get
                Return GetFieldString(Me(Me.dt750_088.ChkLst_SociYesColumn), Me.dt750_088.ChkLst_SociYesColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                SetField(Me(Me.dt750_088.ChkLst_SociYesColumn), value, Me.dt750_088.ChkLst_SociYesColumn.ColumnName)
            End Set
        End Property

        Public Property ChkLst_SociNo() As String
            Get
                Return GetFieldString(Me(Me.dt750_088.ChkLst_SociNoColumn), Me.dt750_088.ChkLst_SociNoColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                SetField(Me(Me.dt750_088.ChkLst_SociNoColumn), value, Me.dt750_088.ChkLst_SociNoColumn.ColumnName)
            End Set
        End Property

        Public Property ChkLst_SociUnNec() As String
            Get
                Return GetFieldString(Me(Me.dt750_088.ChkLst_SociUnNecColumn), Me.dt750_088.ChkLst_SociUnNecColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                SetField(Me(Me.dt750_088.ChkLst_SociUnNecColumn), value, Me.dt750_088.ChkLst_SociUnNecColumn.ColumnName)
            End Set
        End Property

        Public Property ChkLst_PartYes() As String
            Get
                Return GetFieldString(Me(Me.dt750_088.ChkLst_PartYesColumn), Me.dt750_088.ChkLst_PartYesColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                SetField(Me(Me.dt750_088.ChkLst_PartYesColumn), value, Me.dt750_088.ChkLst_PartYesColumn.ColumnName)
            End Set
        End Property

        Public Property ChkLst_PartNo() As String
            Get
                Return GetFieldString(Me(Me.dt750_088.ChkLst_PartNoColumn), Me.dt750_088.ChkLst_PartNoColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                SetField(Me(Me.dt750_088.ChkLst_PartNoColumn), value, Me.dt750_088.ChkLst_PartNoColumn.ColumnName)
            End Set
        End Property

        Public Property ChkLst_PartUnNec() As String
            Get
                Return GetFieldString(Me(Me.dt750_088.ChkLst_PartUnNecColumn), Me.dt750_088.ChkLst_PartUnNecColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                SetField(Me(Me.dt750_088.ChkLst_PartUnNecColumn), value, Me.dt750_088.ChkLst_PartUnNecColumn.ColumnName)
            End Set
        End Property

        Public Property ChkLst_TraDaF24Yes() As String
            Get
                Return GetFieldString(Me(Me.dt750_088.ChkLst_TraDaF24YesColumn), Me.dt750_088.ChkLst_TraDaF24YesColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                SetField(Me(Me.dt750_088.ChkLst_TraDaF24YesColumn), value, Me.dt750_088.ChkLst_TraDaF24YesColumn.ColumnName)
            End Set
        End Property

        Public Property ChkLst_TraDaF24No() As String
            Get
                Return GetFieldString(Me(Me.dt750_088.ChkLst_TraDaF24NoColumn), Me.dt750_088.ChkLst_TraDaF24NoColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                SetField(Me(Me.dt750_088.ChkLst_TraDaF24NoColumn), value, Me.dt750_088.ChkLst_TraDaF24NoColumn.ColumnName)
            End Set
        End Property

        Public Property ChkLst_TraDaF24UnNec() As String
            Get
                Return GetFieldString(Me(Me.dt750_088.ChkLst_TraDaF24UnNecColumn), Me.dt750_088.ChkLst_TraDaF24UnNecColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                SetField(Me(Me.dt750_088.ChkLst_TraDaF24UnNecColumn), value, Me.dt750_088.ChkLst_TraDaF24UnNecColumn.ColumnName)
            End Set
        End Property

        Public Property ChkLst_GetImmoYes() As String
            Get
                Return GetFieldString(Me(Me.dt750_088.ChkLst_GetImmoYesColumn), Me.dt750_088.ChkLst_GetImmoYesColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                SetField(Me(Me.dt750_088.ChkLst_GetImmoYesColumn), value, Me.dt750_088.ChkLst_GetImmoYesColumn.ColumnName)
            End Set
        End Property

        Public Property ChkLst_GetImmoNo() As String
            Get
                Return GetFieldString(Me(Me.dt750_088.ChkLst_GetImmoNoColumn), Me.dt750_088.ChkLst_GetImmoNoColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                SetField(Me(Me.dt750_088.ChkLst_GetImmoNoColumn), value, Me.dt750_088.ChkLst_GetImmoNoColumn.ColumnName)
            End Set
        End Property

        Public Property ChkLst_GetImmoUnNec() As String
            Get
                Return GetFieldString(Me(Me.dt750_088.ChkLst_GetImmoUnNecColumn), Me.dt750_088.ChkLst_GetImmoUnNecColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                SetField(Me(Me.dt750_088.ChkLst_GetImmoUnNecColumn), value, Me.dt750_088.ChkLst_GetImmoUnNecColumn.ColumnName)
            End Set
        End Property

        Public Property ChkLst_TraIvaYes() As String
            Get
                Return GetFieldString(Me(Me.dt750_088.ChkLst_TraIvaYesColumn), Me.dt750_088.ChkLst_TraIvaYesColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                SetField(Me(Me.dt750_088.ChkLst_TraIvaYesColumn), value, Me.dt750_088.ChkLst_TraIvaYesColumn.ColumnName)
            End Set
        End Property

        Public Property ChkLst_TraIvaNo() As String
            Get
                Return GetFieldString(Me(Me.dt750_088.ChkLst_TraIvaNoColumn), Me.dt750_088.ChkLst_TraIvaNoColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                SetField(Me(Me.dt750_088.ChkLst_TraIvaNoColumn), value, Me.dt750_088.ChkLst_TraIvaNoColumn.ColumnName)
            End Set
        End Property

        Public Property ChkLst_TraIvaUnNec() As String
            Get
                Return GetFieldString(Me(Me.dt750_088.ChkLst_TraIvaUnNecColumn), Me.dt750_088.ChkLst_TraIvaUnNecColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                SetField(Me(Me.dt750_088.ChkLst_TraIvaUnNecColumn), value, Me.dt750_088.ChkLst_TraIvaUnNecColumn.ColumnName)
            End Set
        End Property

        Public Property ChkLst_TraImpYes() As String
            Get
                Return GetFieldString(Me(Me.dt750_088.ChkLst_TraImpYesColumn), Me.dt750_088.ChkLst_TraImpYesColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                SetField(Me(Me.dt750_088.ChkLst_TraImpYesColumn), value, Me.dt750_088.ChkLst_TraImpYesColumn.ColumnName)
            End Set
        End Property

        Public Property ChkLst_TraImpNo() As String
            Get
                Return GetFieldString(Me(Me.dt750_088.ChkLst_TraImpNoColumn), Me.dt750_088.ChkLst_TraImpNoColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                SetField(Me(Me.dt750_088.ChkLst_TraImpNoColumn), value, Me.dt750_088.ChkLst_TraImpNoColumn.ColumnName)
            End Set
        End Property

        Public Property ChkLst_TraImpUnNec() As String
            Get
                Return GetFieldString(Me(Me.dt750_088.ChkLst_TraImpUnNecColumn), Me.dt750_088.ChkLst_TraImpUnNecColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                SetField(Me(Me.dt750_088.ChkLst_TraImpUnNecColumn), value, Me.dt750_088.ChkLst_TraImpUnNecColumn.ColumnName)
            End Set
        End Property

        Public Property ChkLst_TraBilYes() As String
            Get
                Return GetFieldString(Me(Me.dt750_088.ChkLst_TraBilYesColumn), Me.dt750_088.ChkLst_TraBilYesColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                SetField(Me(Me.dt750_088.ChkLst_TraBilYesColumn), value, Me.dt750_088.ChkLst_TraBilYesColumn.ColumnName)
            End Set
        End Property

        Public Property ChkLst_TraBilNo() As String
            Get
                Return GetFieldString(Me(Me.dt750_088.ChkLst_TraBilNoColumn), Me.dt750_088.ChkLst_TraBilNoColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                SetField(Me(Me.dt750_088.ChkLst_TraBilNoColumn), value, Me.dt750_088.ChkLst_TraBilNoColumn.ColumnName)
            End Set
        End Property

        Public Property ChkLst_TraBilUnNec() As String
            Get
                Return GetFieldString(Me(Me.dt750_088.ChkLst_TraBilUnNecColumn), Me.dt750_088.ChkLst_TraBilUnNecColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                SetField(Me(Me.dt750_088.ChkLst_TraBilUnNecColumn), value, Me.dt750_088.ChkLst_TraBilUnNecColumn.ColumnName)
            End Set
        End Property

        Public Property ChkLst_TraContYes() As String
            Get
                Return GetFieldString(Me(Me.dt750_088.ChkLst_TraContYesColumn), Me.dt750_088.ChkLst_TraContYesColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                SetField(Me(Me.dt750_088.ChkLst_TraContYesColumn), value, Me.dt750_088.ChkLst_TraContYesColumn.ColumnName)
            End Set
        End Property

        Public Property ChkLst_TraContNo() As String
            Get
                Return GetFieldString(Me(Me.dt750_088.ChkLst_TraContNoColumn), Me.dt750_088.ChkLst_TraContNoColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                SetField(Me(Me.dt750_088.ChkLst_TraContNoColumn), value, Me.dt750_088.ChkLst_TraContNoColumn.ColumnName)
            End Set
        End Property

        Public Property ChkLst_TraContUnNec() As String
            Get
                Return GetFieldString(Me(Me.dt750_088.ChkLst_TraContUnNecColumn), Me.dt750_088.ChkLst_TraContUnNecColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                SetField(Me(Me.dt750_088.ChkLst_TraContUnNecColumn), value, Me.dt750_088.ChkLst_TraContUnNecColumn.ColumnName)
            End Set
        End Property

    End Class

End Class
