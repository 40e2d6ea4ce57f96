Partial Public Class ds750_035
    Inherits Global.Bridator.Framework.Base.Serv_DefBase.DataSetBase
    
    Partial Public Class _750_035Row
        Inherits Global.Bridator.Framework.Base.Serv_DefBase.DataRowBase
        
        Private dt750_035 As _750_035DataTable
        
'''<summary>
'''Represents strongly named property of type decimal, which accepts negative values for column I_EccVersVS.
'''</summary>
Public ReadOnly Property I_EccVersVS(ByVal bolNegative As Boolean) As Decimal
    Get
        Dim fld As Object = Me(Me.dt750_035.I_EccVersVSColumn)
        Dim retVal As Decimal
        retVal = Me.GetFieldDec(fld, me.dt750_035.I_EccVersVSColumn.ColumnName, bolNegative)
        Me(Me.dt750_035.I_EccVersVSColumn) = fld
        Return retVal
    End Get
End Property

'''<summary>
'''Represents strongly named property of type decimal for column I_EccVersTS.
'''</summary>
Public Property I_EccVersTS() As Decimal
    Get
        Dim fld As Object = Me(Me.dt750_035.I_EccVersTSColumn)
        Dim retVal As Decimal
        retVal = Me.GetFieldDec(fld, me.dt750_035.I_EccVersTSColumn.ColumnName, false)
        Me(Me.dt750_035.I_EccVersTSColumn) = fld
        Return retVal
    End Get
    Set
        Dim fld As Object = Me(Me.dt750_035.I_EccVersTSColumn)
        Me.SetField(fld, value, me.dt750_035.I_EccVersTSColumn.ColumnName)
        Me(Me.dt750_035.I_EccVersTSColumn) = fld
    End Set
End Property

'''<summary>
'''Represents strongly named property of type decimal, which accepts negative values for column I_EccVersTS.
'''</summary>
Public ReadOnly Property I_EccVersTS(ByVal bolNegative As Boolean) As Decimal
    Get
        Dim fld As Object = Me(Me.dt750_035.I_EccVersTSColumn)
        Dim retVal As Decimal
        retVal = Me.GetFieldDec(fld, me.dt750_035.I_EccVersTSColumn.ColumnName, bolNegative)
        Me(Me.dt750_035.I_EccVersTSColumn) = fld
        Return retVal
    End Get
End Property

'''<summary>
'''Represents strongly named property of type decimal for column I_EccVers50.
'''</summary>
Public Property I_EccVers50() As Decimal
    Get
        Dim fld As Object = Me(Me.dt750_035.I_EccVers50Column)
        Dim retVal As Decimal
        retVal = Me.GetFieldDec(fld, me.dt750_035.I_EccVers50Column.ColumnName, false)
        Me(Me.dt750_035.I_EccVers50Column) = fld
        Return retVal
    End Get
    Set
        Dim fld As Object = Me(Me.dt750_035.I_EccVers50Column)
        Me.SetField(fld, value, me.dt750_035.I_EccVers50Column.ColumnName)
        Me(Me.dt750_035.I_EccVers50Column) = fld
    End Set
End Property

'''<summary>
'''Represents strongly named property of type decimal, which accepts negative values for column I_EccVers50.
'''</summary>
Public ReadOnly Property I_EccVers50(ByVal bolNegative As Boolean) As Decimal
    Get
        Dim fld As Object = Me(Me.dt750_035.I_EccVers50Column)
        Dim retVal As Decimal
        retVal = Me.GetFieldDec(fld, me.dt750_035.I_EccVers50Column.ColumnName, bolNegative)
        Me(Me.dt750_035.I_EccVers50Column) = fld
        Return retVal
    End Get
End Property

'''<summary>
'''Represents strongly named property of type decimal for column I_TotSaldo.
'''</summary>
Public Property I_TotSaldo() As Decimal
    Get
        Dim fld As Object = Me(Me.dt750_035.I_TotSaldoColumn)
        Dim retVal As Decimal
        retVal = Me.GetFieldDec(fld, me.dt750_035.I_TotSaldoColumn.ColumnName, false)
        Me(Me.dt750_035.I_TotSaldoColumn) = fld
        Return retVal
    End Get
    Set
        Dim fld As Object = Me(Me.dt750_035.I_TotSaldoColumn)
        Me.SetField(fld, value, me.dt750_035.I_TotSaldoColumn.ColumnName)
        Me(Me.dt750_035.I_TotSaldoColumn) = fld
    End Set
End Property

'''<summary>
'''Represents strongly named property of type decimal, which accepts negative values for column I_TotSaldo.
'''</summary>
Public ReadOnly Property I_TotSaldo(ByVal bolNegative As Boolean) As Decimal
    Get
        Dim fld As Object = Me(Me.dt750_035.I_TotSaldoColumn)
        Dim retVal As Decimal
        retVal = Me.GetFieldDec(fld, me.dt750_035.I_TotSaldoColumn.ColumnName, bolNegative)
        Me(Me.dt750_035.I_TotSaldoColumn) = fld
        Return retVal
    End Get
End Property

'''<summary>
'''Represents strongly named property of type decimal for column I_Acc2Etica.
'''</summary>
Public Property I_Acc2Etica() As Decimal
    Get
        Dim fld As Object = Me(Me.dt750_035.I_Acc2EticaColumn)
        Dim retVal As Decimal
        retVal = Me.GetFieldDec(fld, me.dt750_035.I_Acc2EticaColumn.ColumnName, false)
        Me(Me.dt750_035.I_Acc2EticaColumn) = fld
        Return retVal
    End Get
    Set
        Dim fld As Object = Me(Me.dt750_035.I_Acc2EticaColumn)
        Me.SetField(fld, value, me.dt750_035.I_Acc2EticaColumn.ColumnName)
        Me(Me.dt750_035.I_Acc2EticaColumn) = fld
    End Set
End Property

'''<summary>
'''Represents strongly named property of type decimal, which accepts negative values for column I_Acc2Etica.
'''</summary>
Public ReadOnly Property I_Acc2Etica(ByVal bolNegative As Boolean) As Decimal
    Get
        Dim fld As Object = Me(Me.dt750_035.I_Acc2EticaColumn)
        Dim retVal As Decimal
        retVal = Me.GetFieldDec(fld, me.dt750_035.I_Acc2EticaColumn.ColumnName, bolNegative)
        Me(Me.dt750_035.I_Acc2EticaColumn) = fld
        Return retVal
    End Get
End Property

'''<summary>
'''Represents strongly named property of type decimal for column I_Acc2IVAFE.
'''</summary>
Public Property I_Acc2IVAFE() As Decimal
    Get
        Dim fld As Object = Me(Me.dt750_035.I_Acc2IVAFEColumn)
        Dim retVal As Decimal
        retVal = Me.GetFieldDec(fld, me.dt750_035.I_Acc2IVAFEColumn.ColumnName, false)
        Me(Me.dt750_035.I_Acc2IVAFEColumn) = fld
        Return retVal
    End Get
    Set
        Dim fld As Object = Me(Me.dt750_035.I_Acc2IVAFEColumn)
        Me.SetField(fld, value, me.dt750_035.I_Acc2IVAFEColumn.ColumnName)
        Me(Me.dt750_035.I_Acc2IVAFEColumn) = fld
    End Set
End Property

'''<summary>
'''Represents strongly named property of type decimal, which accepts negative values for column I_Acc2IVAFE.
'''</summary>
Public ReadOnly Property I_Acc2IVAFE(ByVal bolNegative As Boolean) As Decimal
    Get
        Dim fld As Object = Me(Me.dt750_035.I_Acc2IVAFEColumn)
        Dim retVal As Decimal
        retVal = Me.GetFieldDec(fld, me.dt750_035.I_Acc2IVAFEColumn.ColumnName, bolNegative)
        Me(Me.dt750_035.I_Acc2IVAFEColumn) = fld
        Return retVal
    End Get
End Property

'''<summary>
'''Represents strongly named property of type decimal for column I_Acc2IVIE.
'''</summary>
Public Property I_Acc2IVIE() As Decimal
    Get
        Dim fld As Object = Me(Me.dt750_035.I_Acc2IVIEColumn)
        Dim retVal As Decimal
        retVal = Me.GetFieldDec(fld, me.dt750_035.I_Acc2IVIEColumn.ColumnName, false)
        Me(Me.dt750_035.I_Acc2IVIEColumn) = fld
        Return retVal
    End Get
    Set
        Dim fld As Object = Me(Me.dt750_035.I_Acc2IVIEColumn)
        Me.SetField(fld, value, me.dt750_035.I_Acc2IVIEColumn.ColumnName)
        Me(Me.dt750_035.I_Acc2IVIEColumn) = fld
    End Set
End Property

'''<summary>
'''Represents strongly named property of type decimal, which accepts negative values for column I_Acc2IVIE.
'''</summary>
Public ReadOnly Property I_Acc2IVIE(ByVal bolNegative As Boolean) As Decimal
    Get
        Dim fld As Object = Me(Me.dt750_035.I_Acc2IVIEColumn)
        Dim retVal As Decimal
        retVal = Me.GetFieldDec(fld, me.dt750_035.I_Acc2IVIEColumn.ColumnName, bolNegative)
        Me(Me.dt750_035.I_Acc2IVIEColumn) = fld
        Return retVal
    End Get
End Property

'''<summary>
'''Represents strongly named property of type decimal for column I_Tot2Acc.
'''</summary>
Public Property I_Tot2Acc() As Decimal
    Get
        Dim fld As Object = Me(Me.dt750_035.I_Tot2AccColumn)
        Dim retVal As Decimal
        retVal = Me.GetFieldDec(fld, me.dt750_035.I_Tot2AccColumn.ColumnName, false)
        Me(Me.dt750_035.I_Tot2AccColumn) = fld
        Return retVal
    End Get
    Set
        Dim fld As Object = Me(Me.dt750_035.I_Tot2AccColumn)
        Me.SetField(fld, value, me.dt750_035.I_Tot2AccColumn.ColumnName)
        Me(Me.dt750_035.I_Tot2AccColumn) = fld
    End Set
End Property

'''<summary>
'''Represents strongly named property of type decimal, which accepts negative values for column I_Tot2Acc.
'''</summary>
Public ReadOnly Property I_Tot2Acc(ByVal bolNegative As Boolean) As Decimal
    Get
        Dim fld As Object = Me(Me.dt750_035.I_Tot2AccColumn)
        Dim retVal As Decimal
        retVal = Me.GetFieldDec(fld, me.dt750_035.I_Tot2AccColumn.ColumnName, bolNegative)
        Me(Me.dt750_035.I_Tot2AccColumn) = fld
        Return retVal
    End Get
End Property

'''<summary>
'''Represents strongly named property of type decimal for column I_DirCamVersSede.
'''</summary>
Public Property I_DirCamVersSede() As Decimal
    Get
        Dim fld As Object = Me(Me.dt750_035.I_DirCamVersSedeColumn)
        Dim retVal As Decimal
        retVal = Me.GetFieldDec(fld, me.dt750_035.I_DirCamVersSedeColumn.ColumnName, false)
        Me(Me.dt750_035.I_DirCamVersSedeColumn) = fld
        Return retVal
    End Get
    Set
        Dim fld As Object = Me(Me.dt750_035.I_DirCamVersSedeColumn)
        Me.SetField(fld, value, me.dt750_035.I_DirCamVersSedeColumn.ColumnName)
        Me(Me.dt750_035.I_DirCamVersSedeColumn) = fld
    End Set
End Property

'''<summary>
'''Represents strongly named property of type decimal, which accepts negative values for column I_DirCamVersSede.
'''</summary>
Public ReadOnly Property I_DirCamVersSede(ByVal bolNegative As Boolean) As Decimal
    Get
        Dim fld As Object = Me(Me.dt750_035.I_DirCamVersSedeColumn)
        Dim retVal As Decimal
        retVal = Me.GetFieldDec(fld, me.dt750_035.I_DirCamVersSedeColumn.ColumnName, bolNegative)
        Me(Me.dt750_035.I_DirCamVersSedeColumn) = fld
        Return retVal
    End Get
End Property

'''<summary>
'''Represents strongly named property of type decimal for column Irap_Comp.
'''</summary>
Public Property Irap_Comp() As Decimal
    Get
        Dim fld As Object = Me(Me.dt750_035.Irap_CompColumn)
        Dim retVal As Decimal
        retVal = Me.GetFieldDec(fld, me.dt750_035.Irap_CompColumn.ColumnName, false)
        Me(Me.dt750_035.Irap_CompColumn) = fld
        Return retVal
    End Get
    Set
        Dim fld As Object = Me(Me.dt750_035.Irap_CompColumn)
        Me.SetField(fld, value, me.dt750_035.Irap_CompColumn.ColumnName)
        Me(Me.dt750_035.Irap_CompColumn) = fld
    End Set
End Property

'''<summary>
'''Represents strongly named property of type decimal, which accepts negative values for column Irap_Comp.
'''</summary>
Public ReadOnly Property Irap_Comp(ByVal bolNegative As Boolean) As Decimal
    Get
        Dim fld As Object = Me(Me.dt750_035.Irap_CompColumn)
        Dim retVal As Decimal
        retVal = Me.GetFieldDec(fld, me.dt750_035.Irap_CompColumn.ColumnName, bolNegative)
        Me(Me.dt750_035.Irap_CompColumn) = fld
        Return retVal
    End Get
End Property

'''<summary>
'''Represents strongly named property of type decimal for column T_Comp.
'''</summary>
Public Property T_Comp() As Decimal
    Get
        Dim fld As Object = Me(Me.dt750_035.T_CompColumn)
        Dim retVal As Decimal
        retVal = Me.GetFieldDec(fld, me.dt750_035.T_CompColumn.ColumnName, false)
        Me(Me.dt750_035.T_CompColumn) = fld
        Return retVal
    End Get
    Set
        Dim fld As Object = Me(Me.dt750_035.T_CompColumn)
        Me.SetField(fld, value, me.dt750_035.T_CompColumn.ColumnName)
        Me(Me.dt750_035.T_CompColumn) = fld
    End Set
End Property

'''<summary>
'''Represents strongly named property of type decimal, which accepts negative values for column T_Comp.
'''</summary>
Public ReadOnly Property T_Comp(ByVal bolNegative As Boolean) As Decimal
    Get
        Dim fld As Object = Me(Me.dt750_035.T_CompColumn)
        Dim retVal As Decimal
        retVal = Me.GetFieldDec(fld, me.dt750_035.T_CompColumn.ColumnName, bolNegative)
        Me(Me.dt750_035.T_CompColumn) = fld
        Return retVal
    End Get
End Property

'''<summary>
'''Represents strongly named property of type decimal for column TSez7_Comp.
'''</summary>
Public Property TSez7_Comp() As Decimal
    Get
        Dim fld As Object = Me(Me.dt750_035.TSez7_CompColumn)
        Dim retVal As Decimal
        retVal = Me.GetFieldDec(fld, me.dt750_035.TSez7_CompColumn.ColumnName, false)
        Me(Me.dt750_035.TSez7_CompColumn) = fld
        Return retVal
    End Get
    Set
        Dim fld As Object = Me(Me.dt750_035.TSez7_CompColumn)
        Me.SetField(fld, value, me.dt750_035.TSez7_CompColumn.ColumnName)
        Me(Me.dt750_035.TSez7_CompColumn) = fld
    End Set
End Property

'''<summary>
'''Represents strongly named property of type decimal, which accepts negative values for column TSez7_Comp.
'''</summary>
Public ReadOnly Property TSez7_Comp(ByVal bolNegative As Boolean) As Decimal
    Get
        Dim fld As Object = Me(Me.dt750_035.TSez7_CompColumn)
        Dim retVal As Decimal
        retVal = Me.GetFieldDec(fld, me.dt750_035.TSez7_CompColumn.ColumnName, bolNegative)
        Me(Me.dt750_035.TSez7_CompColumn) = fld
        Return retVal
    End Get
End Property

'''<summary>
'''Represents strongly named property of type decimal for column MSez7_Comp.
'''</summary>
Public Property MSez7_Comp() As Decimal
    Get
        Dim fld As Object = Me(Me.dt750_035.MSez7_CompColumn)
        Dim retVal As Decimal
        retVal = Me.GetFieldDec(fld, me.dt750_035.MSez7_CompColumn.ColumnName, false)
        Me(Me.dt750_035.MSez7_CompColumn) = fld
        Return retVal
    End Get
    Set
        Dim fld As Object = Me(Me.dt750_035.MSez7_CompColumn)
        Me.SetField(fld, value, me.dt750_035.MSez7_CompColumn.ColumnName)
        Me(Me.dt750_035.MSez7_CompColumn) = fld
    End Set
End Property

'''<summary>
'''Represents strongly named property of type decimal, which accepts negative values for column MSez7_Comp.
'''</summary>
Public ReadOnly Property MSez7_Comp(ByVal bolNegative As Boolean) As Decimal
    Get
        Dim fld As Object = Me(Me.dt750_035.MSez7_CompColumn)
        Dim retVal As Decimal
        retVal = Me.GetFieldDec(fld, me.dt750_035.MSez7_CompColumn.ColumnName, bolNegative)
        Me(Me.dt750_035.MSez7_CompColumn) = fld
        Return retVal
    End Get
End Property

'''<summary>
'''Represents strongly named property of type decimal for column QSez3_Comp.
'''</summary>
Public Property QSez3_Comp() As Decimal
    Get
        Dim fld As Object = Me(Me.dt750_035.QSez3_CompColumn)
        Dim retVal As Decimal
        retVal = Me.GetFieldDec(fld, me.dt750_035.QSez3_CompColumn.ColumnName, false)
        Me(Me.dt750_035.QSez3_CompColumn) = fld
        Return retVal
    End Get
    Set
        Dim fld As Object = Me(Me.dt750_035.QSez3_CompColumn)
        Me.SetField(fld, value, me.dt750_035.QSez3_CompColumn.ColumnName)
        Me(Me.dt750_035.QSez3_CompColumn) = fld
    End Set
End Property

'''<summary>
'''Represents strongly named property of type decimal, which accepts negative values for column QSez3_Comp.
'''</summary>
Public ReadOnly Property QSez3_Comp(ByVal bolNegative As Boolean) As Decimal
    Get
        Dim fld As Object = Me(Me.dt750_035.QSez3_CompColumn)
        Dim retVal As Decimal
        retVal = Me.GetFieldDec(fld, me.dt750_035.QSez3_CompColumn.ColumnName, bolNegative)
        Me(Me.dt750_035.QSez3_CompColumn) = fld
        Return retVal
    End Get
End Property

'''<summary>
'''Represents strongly named property of type decimal for column QSez4_Comp.
'''</summary>
Public Property QSez4_Comp() As Decimal
    Get
        Dim fld As Object = Me(Me.dt750_035.QSez4_CompColumn)
        Dim retVal As Decimal
        retVal = Me.GetFieldDec(fld, me.dt750_035.QSez4_CompColumn.ColumnName, false)
        Me(Me.dt750_035.QSez4_CompColumn) = fld
        Return retVal
    End Get
    Set
        Dim fld As Object = Me(Me.dt750_035.QSez4_CompColumn)
        Me.SetField(fld, value, me.dt750_035.QSez4_CompColumn.ColumnName)
        Me(Me.dt750_035.QSez4_CompColumn) = fld
    End Set
End Property

'''<summary>
'''Represents strongly named property of type decimal, which accepts negative values for column QSez4_Comp.
'''</summary>
Public ReadOnly Property QSez4_Comp(ByVal bolNegative As Boolean) As Decimal
    Get
        Dim fld As Object = Me(Me.dt750_035.QSez4_CompColumn)
        Dim retVal As Decimal
        retVal = Me.GetFieldDec(fld, me.dt750_035.QSez4_CompColumn.ColumnName, bolNegative)
        Me(Me.dt750_035.QSez4_CompColumn) = fld
        Return retVal
    End Get
End Property

'''<summary>
'''Represents strongly named property of type decimal for column QSez6A_Comp.
'''</summary>
Public Property QSez6A_Comp() As Decimal
    Get
        Dim fld As Object = Me(Me.dt750_035.QSez6A_CompColumn)
        Dim retVal As Decimal
        retVal = Me.GetFieldDec(fld, me.dt750_035.QSez6A_CompColumn.ColumnName, false)
        Me(Me.dt750_035.QSez6A_CompColumn) = fld
        Return retVal
    End Get
    Set
        Dim fld As Object = Me(Me.dt750_035.QSez6A_CompColumn)
        Me.SetField(fld, value, me.dt750_035.QSez6A_CompColumn.ColumnName)
        Me(Me.dt750_035.QSez6A_CompColumn) = fld
    End Set
End Property

'''<summary>
'''Represents strongly named property of type decimal, which accepts negative values for column QSez6A_Comp.
'''</summary>
Public ReadOnly Property QSez6A_Comp(ByVal bolNegative As Boolean) As Decimal
    Get
        Dim fld As Object = Me(Me.dt750_035.QSez6A_CompColumn)
        Dim retVal As Decimal
        retVal = Me.GetFieldDec(fld, me.dt750_035.QSez6A_CompColumn.ColumnName, bolNegative)
        Me(Me.dt750_035.QSez6A_CompColumn) = fld
        Return retVal
    End Get
End Property

'''<summary>
'''Represents strongly named property of type decimal for column QSez6BQ25c4_Comp.
'''</summary>
Public Property QSez6BQ25c4_Comp() As Decimal
    Get
        Dim fld As Object = Me(Me.dt750_035.QSez6BQ25c4_CompColumn)
        Dim retVal As Decimal
        retVal = Me.GetFieldDec(fld, me.dt750_035.QSez6BQ25c4_CompColumn.ColumnName, false)
        Me(Me.dt750_035.QSez6BQ25c4_CompColumn) = fld
        Return retVal
    End Get
    Set
        Dim fld As Object = Me(Me.dt750_035.QSez6BQ25c4_CompColumn)
        Me.SetField(fld, value, me.dt750_035.QSez6BQ25c4_CompColumn.ColumnName)
        Me(Me.dt750_035.QSez6BQ25c4_CompColumn) = fld
    End Set
End Property

'''<summary>
'''Represents strongly named property of type decimal, which accepts negative values for column QSez6BQ25c4_Comp.
'''</summary>
Public ReadOnly Property QSez6BQ25c4_Comp(ByVal bolNegative As Boolean) As Decimal
    Get
        Dim fld As Object = Me(Me.dt750_035.QSez6BQ25c4_CompColumn)
        Dim retVal As Decimal
        retVal = Me.GetFieldDec(fld, me.dt750_035.QSez6BQ25c4_CompColumn.ColumnName, bolNegative)
        Me(Me.dt750_035.QSez6BQ25c4_CompColumn) = fld
        Return retVal
    End Get
End Property

'''<summary>
'''Represents strongly named property of type decimal for column QSez6BQ25c6_Comp.
'''</summary>
Public Property QSez6BQ25c6_Comp() As Decimal
    Get
        Dim fld As Object = Me(Me.dt750_035.QSez6BQ25c6_CompColumn)
        Dim retVal As Decimal
        retVal = Me.GetFieldDec(fld, me.dt750_035.QSez6BQ25c6_CompColumn.ColumnName, false)
        Me(Me.dt750_035.QSez6BQ25c6_CompColumn) = fld
        Return retVal
    End Get
    Set
        Dim fld As Object = Me(Me.dt750_035.QSez6BQ25c6_CompColumn)
        Me.SetField(fld, value, me.dt750_035.QSez6BQ25c6_CompColumn.ColumnName)
        Me(Me.dt750_035.QSez6BQ25c6_CompColumn) = fld
    End Set
End Property

'''<summary>
'''Represents strongly named property of type decimal, which accepts negative values for column QSez6BQ25c6_Comp.
'''</summary>
Public ReadOnly Property QSez6BQ25c6_Comp(ByVal bolNegative As Boolean) As Decimal
    Get
        Dim fld As Object = Me(Me.dt750_035.QSez6BQ25c6_CompColumn)
        Dim retVal As Decimal
        retVal = Me.GetFieldDec(fld, me.dt750_035.QSez6BQ25c6_CompColumn.ColumnName, bolNegative)
        Me(Me.dt750_035.QSez6BQ25c6_CompColumn) = fld
        Return retVal
    End Get
End Property

'''<summary>
'''Represents strongly named property of type decimal for column QSez6BQ28_Comp.
'''</summary>
Public Property QSez6BQ28_Comp() As Decimal
    Get
        Dim fld As Object = Me(Me.dt750_035.QSez6BQ28_CompColumn)
        Dim retVal As Decimal
        retVal = Me.GetFieldDec(fld, me.dt750_035.QSez6BQ28_CompColumn.ColumnName, false)
        Me(Me.dt750_035.QSez6BQ28_CompColumn) = fld
        Return retVal
    End Get
    Set
        Dim fld As Object = Me(Me.dt750_035.QSez6BQ28_CompColumn)
        Me.SetField(fld, value, me.dt750_035.QSez6BQ28_CompColumn.ColumnName)
        Me(Me.dt750_035.QSez6BQ28_CompColumn) = fld
    End Set
End Property

'''<summary>
'''Represents strongly named property of type decimal, which accepts negative values for column QSez6BQ28_Comp.
'''</summary>
Public ReadOnly Property QSez6BQ28_Comp(ByVal bolNegative As Boolean) As Decimal
    Get
        Dim fld As Object = Me(Me.dt750_035.QSez6BQ28_CompColumn)
        Dim retVal As Decimal
        retVal = Me.GetFieldDec(fld, me.dt750_035.QSez6BQ28_CompColumn.ColumnName, bolNegative)
        Me(Me.dt750_035.QSez6BQ28_CompColumn) = fld
        Return retVal
    End Get
End Property

'''<summary>
'''Represents strongly named property of type decimal for column Etica_Comp.
'''</summary>
Public Property Etica_Comp() As Decimal
    Get
        Dim fld As Object = Me(Me.dt750_035.Etica_CompColumn)
        Dim retVal As Decimal
        retVal = Me.GetFieldDec(fld, me.dt750_035.Etica_CompColumn.ColumnName, false)
        Me(Me.dt750_035.Etica_CompColumn) = fld
        Return retVal
    End Get
    Set
        Dim fld As Object = Me(Me.dt750_035.Etica_CompColumn)
        Me.SetField(fld, value, me.dt750_035.Etica_CompColumn.ColumnName)
        Me(Me.dt750_035.Etica_CompColumn) = fld
    End Set
End Property

'''<summary>
'''Represents strongly named property of type decimal, which accepts negative values for column Etica_Comp.
'''</summary>
Public ReadOnly Property Etica_Comp(ByVal bolNegative As Boolean) As Decimal
    Get
        Dim fld As Object = Me(Me.dt750_035.Etica_CompColumn)
        Dim retVal As Decimal
        retVal = Me.GetFieldDec(fld, me.dt750_035.Etica_CompColumn.ColumnName, bolNegative)
        Me(Me.dt750_035.Etica_CompColumn) = fld
        Return retVal
    End Get
End Property

'''<summary>
'''Represents strongly named property of type decimal for column QSez20_Comp.
'''</summary>
Public Property QSez20_Comp() As Decimal
    Get
        Dim fld As Object = Me(Me.dt750_035.QSez20_CompColumn)
        Dim retVal As Decimal
        retVal = Me.GetFieldDec(fld, me.dt750_035.QSez20_CompColumn.ColumnName, false)
        Me(Me.dt750_035.QSez20_CompColumn) = fld
        Return retVal
    End Get
    Set
        Dim fld As Object = Me(Me.dt750_035.QSez20_CompColumn)
        Me.SetField(fld, value, me.dt750_035.QSez20_CompColumn.ColumnName)
        Me(Me.dt750_035.QSez20_CompColumn) = fld
    End Set
End Property

'''<summary>
'''Represents strongly named property of type decimal, which accepts negative values for column QSez20_Comp.
'''</summary>
Public ReadOnly Property QSez20_Comp(ByVal bolNegative As Boolean) As Decimal
    Get
        Dim fld As Object = Me(Me.dt750_035.QSez20_CompColumn)
        Dim retVal As Decimal
        retVal = Me.GetFieldDec(fld, me.dt750_035.QSez20_CompColumn.ColumnName, bolNegative)
        Me(Me.dt750_035.QSez20_CompColumn) = fld
        Return retVal
    End Get
End Property

'''<summary>
'''Represents strongly named property of type decimal for column QSez23AB.
'''</summary>
Public Property QSez23AB() As Decimal
    Get
        Dim fld As Object = Me(Me.dt750_035.QSez23ABColumn)
        Dim retVal As Decimal
        retVal = Me.GetFieldDec(fld, me.dt750_035.QSez23ABColumn.ColumnName, false)
        Me(Me.dt750_035.QSez23ABColumn) = fld
        Return retVal
    End Get
    Set
        Dim fld As Object = Me(Me.dt750_035.QSez23ABColumn)
        Me.SetField(fld, value, me.dt750_035.QSez23ABColumn.ColumnName)
        Me(Me.dt750_035.QSez23ABColumn) = fld
    End Set
End Property

'''<summary>
'''Represents strongly named property of type decimal, which accepts negative values for column QSez23AB.
'''</summary>
Public ReadOnly Property QSez23AB(ByVal bolNegative As Boolean) As Decimal
    Get
        Dim fld As Object = Me(Me.dt750_035.QSez23ABColumn)
        Dim retVal As Decimal
        retVal = Me.GetFieldDec(fld, me.dt750_035.QSez23ABColumn.ColumnName, bolNegative)
        Me(Me.dt750_035.QSez23ABColumn) = fld
        Return retVal
    End Get
End Property

End Class

End Class
