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

Partial Public Class ds750_035
    Inherits Bridator.Framework.Base.Serv_DefBase.DataSetBase

	Partial Public Class _750_035Row
		Inherits Bridator.Framework.Base.Serv_DefBase.DataRowBase
		
		Public Property QSez23C() As Decimal
			Get
				Return Me.GetFieldDec(Me(Me.dt750_035.QSez23CColumn), Me.dt750_035.QSez23CColumn.ColumnName, False)
			End Get
			Set
				Me.SetField(Me(Me.dt750_035.QSez23CColumn), value, Me.dt750_035.QSez23CColumn.ColumnName)
			End Set
		End Property
		
		Public ReadOnly Property QSez23C( ByVal bolNegative As Boolean) As Decimal
			Get
				Return Me.GetFieldDec(Me(Me.dt750_035.QSez23CColumn), Me.dt750_035.QSez23CColumn.ColumnName, bolNegative)
			End Get
		End Property
		
		Public Property Ecc_Comp() As Long
			Get
				Return Me.GetFieldlong(Me(Me.dt750_035.Ecc_CompColumn), Me.dt750_035.Ecc_CompColumn.ColumnName, False)
			End Get
			Set
				Me.SetField(Me(Me.dt750_035.Ecc_CompColumn), value, Me.dt750_035.Ecc_CompColumn.ColumnName)
			End Set
		End Property
		
		Public ReadOnly Property Ecc_Comp( ByVal bolNegative As Boolean) As Long
			Get
				Return Me.GetFieldlong(Me(Me.dt750_035.Ecc_CompColumn), Me.dt750_035.Ecc_CompColumn.ColumnName, bolNegative)
			End Get
		End Property
		
		Public Property I_Irap_Comp() As Decimal
			Get
				Return Me.GetFieldDec(Me(Me.dt750_035.I_Irap_CompColumn), Me.dt750_035.I_Irap_CompColumn.ColumnName, False)
			End Get
			Set
				Me.SetField(Me(Me.dt750_035.I_Irap_CompColumn), value, Me.dt750_035.I_Irap_CompColumn.ColumnName)
			End Set
		End Property
		
		Public ReadOnly Property I_Irap_Comp( ByVal bolNegative As Boolean) As Decimal
			Get
				Return Me.GetFieldDec(Me(Me.dt750_035.I_Irap_CompColumn), Me.dt750_035.I_Irap_CompColumn.ColumnName, bolNegative)
			End Get
		End Property
		
		Public Property I_T_Comp() As Decimal
			Get
				Return Me.GetFieldDec(Me(Me.dt750_035.I_T_CompColumn), Me.dt750_035.I_T_CompColumn.ColumnName, False)
			End Get
			Set
				Me.SetField(Me(Me.dt750_035.I_T_CompColumn), value, Me.dt750_035.I_T_CompColumn.ColumnName)
			End Set
		End Property
		
		Public ReadOnly Property I_T_Comp( ByVal bolNegative As Boolean) As Decimal
			Get
				Return Me.GetFieldDec(Me(Me.dt750_035.I_T_CompColumn), Me.dt750_035.I_T_CompColumn.ColumnName, bolNegative)
			End Get
		End Property
		
		Public Property I_TSez7_Comp() As Decimal
			Get
				Return Me.GetFieldDec(Me(Me.dt750_035.I_TSez7_CompColumn), Me.dt750_035.I_TSez7_CompColumn.ColumnName, False)
			End Get
			Set
				Me.SetField(Me(Me.dt750_035.I_TSez7_CompColumn), value, Me.dt750_035.I_TSez7_CompColumn.ColumnName)
			End Set
		End Property
		
		Public ReadOnly Property I_TSez7_Comp( ByVal bolNegative As Boolean) As Decimal
			Get
				Return Me.GetFieldDec(Me(Me.dt750_035.I_TSez7_CompColumn), Me.dt750_035.I_TSez7_CompColumn.ColumnName, bolNegative)
			End Get
		End Property
		
		Public Property I_MSez7_Comp() As Decimal
			Get
				Return Me.GetFieldDec(Me(Me.dt750_035.I_MSez7_CompColumn), Me.dt750_035.I_MSez7_CompColumn.ColumnName, False)
			End Get
			Set
				Me.SetField(Me(Me.dt750_035.I_MSez7_CompColumn), value, Me.dt750_035.I_MSez7_CompColumn.ColumnName)
			End Set
		End Property
		
		Public ReadOnly Property I_MSez7_Comp( ByVal bolNegative As Boolean) As Decimal
			Get
				Return Me.GetFieldDec(Me(Me.dt750_035.I_MSez7_CompColumn), Me.dt750_035.I_MSez7_CompColumn.ColumnName, bolNegative)
			End Get
		End Property
		
		Public Property I_QSez3_Comp() As Decimal
			Get
				Return Me.GetFieldDec(Me(Me.dt750_035.I_QSez3_CompColumn), Me.dt750_035.I_QSez3_CompColumn.ColumnName, False)
			End Get
			Set
				Me.SetField(Me(Me.dt750_035.I_QSez3_CompColumn), value, Me.dt750_035.I_QSez3_CompColumn.ColumnName)
			End Set
		End Property
		
		Public ReadOnly Property I_QSez3_Comp( ByVal bolNegative As Boolean) As Decimal
			Get
				Return Me.GetFieldDec(Me(Me.dt750_035.I_QSez3_CompColumn), Me.dt750_035.I_QSez3_CompColumn.ColumnName, bolNegative)
			End Get
		End Property
		
		Public Property I_QSez4_Comp() As Decimal
			Get
				Return Me.GetFieldDec(Me(Me.dt750_035.I_QSez4_CompColumn), Me.dt750_035.I_QSez4_CompColumn.ColumnName, False)
			End Get
			Set
				Me.SetField(Me(Me.dt750_035.I_QSez4_CompColumn), value, Me.dt750_035.I_QSez4_CompColumn.ColumnName)
			End Set
		End Property
		
		Public ReadOnly Property I_QSez4_Comp( ByVal bolNegative As Boolean) As Decimal
			Get
				Return Me.GetFieldDec(Me(Me.dt750_035.I_QSez4_CompColumn), Me.dt750_035.I_QSez4_CompColumn.ColumnName, bolNegative)
			End Get
		End Property
		
		Public Property I_QSez6A_Comp() As Decimal
			Get
				Return Me.GetFieldDec(Me(Me.dt750_035.I_QSez6A_CompColumn), Me.dt750_035.I_QSez6A_CompColumn.ColumnName, False)
			End Get
			Set
				Me.SetField(Me(Me.dt750_035.I_QSez6A_CompColumn), value, Me.dt750_035.I_QSez6A_CompColumn.ColumnName)
			End Set
		End Property
		
		Public ReadOnly Property I_QSez6A_Comp( ByVal bolNegative As Boolean) As Decimal
			Get
				Return Me.GetFieldDec(Me(Me.dt750_035.I_QSez6A_CompColumn), Me.dt750_035.I_QSez6A_CompColumn.ColumnName, bolNegative)
			End Get
		End Property
		
		Public Property I_QSez6BQ25c4_Comp() As Decimal
			Get
				Return Me.GetFieldDec(Me(Me.dt750_035.I_QSez6BQ25c4_CompColumn), Me.dt750_035.I_QSez6BQ25c4_CompColumn.ColumnName, False)
			End Get
			Set
				Me.SetField(Me(Me.dt750_035.I_QSez6BQ25c4_CompColumn), value, Me.dt750_035.I_QSez6BQ25c4_CompColumn.ColumnName)
			End Set
		End Property
		
		Public ReadOnly Property I_QSez6BQ25c4_Comp( ByVal bolNegative As Boolean) As Decimal
			Get
				Return Me.GetFieldDec(Me(Me.dt750_035.I_QSez6BQ25c4_CompColumn), Me.dt750_035.I_QSez6BQ25c4_CompColumn.ColumnName, bolNegative)
			End Get
		End Property
		
		Public Property I_QSez6BQ25c6_Comp() As Decimal
			Get
				Return Me.GetFieldDec(Me(Me.dt750_035.I_QSez6BQ25c6_CompColumn), Me.dt750_035.I_QSez6BQ25c6_CompColumn.ColumnName, False)
			End Get
			Set
				Me.SetField(Me(Me.dt750_035.I_QSez6BQ25c6_CompColumn), value, Me.dt750_035.I_QSez6BQ25c6_CompColumn.ColumnName)
			End Set
		End Property
		
		Public ReadOnly Property I_QSez6BQ25c6_Comp( ByVal bolNegative As Boolean) As Decimal
			Get
				Return Me.GetFieldDec(Me(Me.dt750_035.I_QSez6BQ25c6_CompColumn), Me.dt750_035.I_QSez6BQ25c6_CompColumn.ColumnName, bolNegative)
			End Get
		End Property
		
		Public Property I_QSez6BQ28_Comp() As Decimal
			Get
				Return Me.GetFieldDec(Me(Me.dt750_035.I_QSez6BQ28_CompColumn), Me.dt750_035.I_QSez6BQ28_CompColumn.ColumnName, False)
			End Get
			Set
				Me.SetField(Me(Me.dt750_035.I_QSez6BQ28_CompColumn), value, Me.dt750_035.I_QSez6BQ28_CompColumn.ColumnName)
			End Set
		End Property
		
		Public ReadOnly Property I_QSez6BQ28_Comp( ByVal bolNegative As Boolean) As Decimal
			Get
				Return Me.GetFieldDec(Me(Me.dt750_035.I_QSez6BQ28_CompColumn), Me.dt750_035.I_QSez6BQ28_CompColumn.ColumnName, bolNegative)
			End Get
		End Property
		
		Public Property I_Etica_Comp() As Decimal
			Get
				Return Me.GetFieldDec(Me(Me.dt750_035.I_Etica_CompColumn), Me.dt750_035.I_Etica_CompColumn.ColumnName, False)
			End Get
			Set
				Me.SetField(Me(Me.dt750_035.I_Etica_CompColumn), value, Me.dt750_035.I_Etica_CompColumn.ColumnName)
			End Set
		End Property
		
		Public ReadOnly Property I_Etica_Comp( ByVal bolNegative As Boolean) As Decimal
			Get
				Return Me.GetFieldDec(Me(Me.dt750_035.I_Etica_CompColumn), Me.dt750_035.I_Etica_CompColumn.ColumnName, bolNegative)
			End Get
		End Property
		
		Public Property I_QSez20_Comp() As Decimal
			Get
				Return Me.GetFieldDec(Me(Me.dt750_035.I_QSez20_CompColumn), Me.dt750_035.I_QSez20_CompColumn.ColumnName, False)
			End Get
			Set
				Me.SetField(Me(Me.dt750_035.I_QSez20_CompColumn), value, Me.dt750_035.I_QSez20_CompColumn.ColumnName)
			End Set
		End Property
		
		Public ReadOnly Property I_QSez20_Comp( ByVal bolNegative As Boolean) As Decimal
			Get
				Return Me.GetFieldDec(Me(Me.dt750_035.I_QSez20_CompColumn), Me.dt750_035.I_QSez20_CompColumn.ColumnName, bolNegative)
			End Get
		End Property
		
		Public Property I_QSez23AB() As Decimal
			Get
				Return Me.GetFieldDec(Me(Me.dt750_035.I_QSez23ABColumn), Me.dt750_035.I_QSez23ABColumn.ColumnName, False)
			End Get
			Set
				Me.SetField(Me(Me.dt750_035.I_QSez23ABColumn), value, Me.dt750_035.I_QSez23ABColumn.ColumnName)
			End Set
		End Property
		
		Public ReadOnly Property I_QSez23AB( ByVal bolNegative As Boolean) As Decimal
			Get
				Return Me.GetFieldDec(Me(Me.dt750_035.I_QSez23ABColumn), Me.dt750_035.I_QSez23ABColumn.ColumnName, bolNegative)
			End Get
		End Property
		
		Public Property I_QSez23C() As Decimal
			Get
				Return Me.GetFieldDec(Me(Me.dt750_035.I_QSez23CColumn), Me.dt750_035.I_QSez23CColumn.ColumnName, False)
			End Get
			Set
				Me.SetField(Me(Me.dt750_035.I_QSez23CColumn), value, Me.dt750_035.I_QSez23CColumn.ColumnName)
			End Set
		End Property
		
		Public ReadOnly Property I_QSez23C( ByVal bolNegative As Boolean) As Decimal
			Get
				Return Me.GetFieldDec(Me(Me.dt750_035.I_QSez23CColumn), Me.dt750_035.I_QSez23CColumn.ColumnName, bolNegative)
			End Get
		End Property
		
		Public Property I_Ecc_Comp() As Long
			Get
				Return Me.GetFieldlong(Me(Me.dt750_035.I_Ecc_CompColumn), Me.dt750_035.I_Ecc_CompColumn.ColumnName, False)
			End Get
			Set
				Me.SetField(Me(Me.dt750_035.I_Ecc_CompColumn), value, Me.dt750_035.I_Ecc_CompColumn.ColumnName)
			End Set
		End Property
		
		Public ReadOnly Property I_Ecc_Comp( ByVal bolNegative As Boolean) As Long
			Get
				Return Me.GetFieldlong(Me(Me.dt750_035.I_Ecc_CompColumn), Me.dt750_035.I_Ecc_CompColumn.ColumnName, bolNegative)
			End Get
		End Property
		
		Public Property SalIVAFE() As Decimal
			Get
				Return Me.GetFieldDec(Me(Me.dt750_035.SalIVAFEColumn), Me.dt750_035.SalIVAFEColumn.ColumnName, False)
			End Get
			Set
				Me.SetField(Me(Me.dt750_035.SalIVAFEColumn), value, Me.dt750_035.SalIVAFEColumn.ColumnName)
			End Set
		End Property
		
		Public ReadOnly Property SalIVAFE( ByVal bolNegative As Boolean) As Decimal
			Get
				Return Me.GetFieldDec(Me(Me.dt750_035.SalIVAFEColumn), Me.dt750_035.SalIVAFEColumn.ColumnName, bolNegative)
			End Get
		End Property
		
		Public Property Acc1IVAFE() As Decimal
			Get
				Return Me.GetFieldDec(Me(Me.dt750_035.Acc1IVAFEColumn), Me.dt750_035.Acc1IVAFEColumn.ColumnName, False)
			End Get
			Set
				Me.SetField(Me(Me.dt750_035.Acc1IVAFEColumn), value, Me.dt750_035.Acc1IVAFEColumn.ColumnName)
			End Set
		End Property
		
		Public ReadOnly Property Acc1IVAFE( ByVal bolNegative As Boolean) As Decimal
			Get
				Return Me.GetFieldDec(Me(Me.dt750_035.Acc1IVAFEColumn), Me.dt750_035.Acc1IVAFEColumn.ColumnName, bolNegative)
			End Get
		End Property
		
		Public Property SalIVIE() As Decimal
			Get
				Return Me.GetFieldDec(Me(Me.dt750_035.SalIVIEColumn), Me.dt750_035.SalIVIEColumn.ColumnName, False)
			End Get
			Set
				Me.SetField(Me(Me.dt750_035.SalIVIEColumn), value, Me.dt750_035.SalIVIEColumn.ColumnName)
			End Set
		End Property
		
		Public ReadOnly Property SalIVIE( ByVal bolNegative As Boolean) As Decimal
			Get
				Return Me.GetFieldDec(Me(Me.dt750_035.SalIVIEColumn), Me.dt750_035.SalIVIEColumn.ColumnName, bolNegative)
			End Get
		End Property
		
		Public Property Acc1IVIE() As Decimal
			Get
				Return Me.GetFieldDec(Me(Me.dt750_035.Acc1IVIEColumn), Me.dt750_035.Acc1IVIEColumn.ColumnName, False)
			End Get
			Set
				Me.SetField(Me(Me.dt750_035.Acc1IVIEColumn), value, Me.dt750_035.Acc1IVIEColumn.ColumnName)
			End Set
		End Property
		
		Public ReadOnly Property Acc1IVIE( ByVal bolNegative As Boolean) As Decimal
			Get
				Return Me.GetFieldDec(Me(Me.dt750_035.Acc1IVIEColumn), Me.dt750_035.Acc1IVIEColumn.ColumnName, bolNegative)
			End Get
		End Property
		
		Public Property QSez24Q102() As Decimal
			Get
				Return Me.GetFieldDec(Me(Me.dt750_035.QSez24Q102Column), Me.dt750_035.QSez24Q102Column.ColumnName, False)
			End Get
			Set
				Me.SetField(Me(Me.dt750_035.QSez24Q102Column), value, Me.dt750_035.QSez24Q102Column.ColumnName)
			End Set
		End Property
    End Class
End Class

Partial Public Class ds750_035
    Inherits Global.Bridator.Framework.Base.Serv_DefBase.DataSetBase
    
    Partial Public Class _750_035Row
        Inherits Global.Bridator.Framework.Base.Serv_DefBase.DataRowBase
        
        Public Property SalSostT39 As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_035.SalSostT39Column), Me.dt750_035.SalSostT39Column.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_035.SalSostT39Column), value, Me.dt750_035.SalSostT39Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property SalSostT39(bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_035.SalSostT39Column), Me.dt750_035.SalSostT39Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property SalSostT105T106_II As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_035.SalSostT105T106_IIColumn), Me.dt750_035.SalSostT105T106_IIColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_035.SalSostT105T106_IIColumn), value, Me.dt750_035.SalSostT105T106_IIColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property SalSostT105T106_II(bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_035.SalSostT105T106_IIColumn), Me.dt750_035.SalSostT105T106_IIColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property SalSostT107T108 As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_035.SalSostT107T108Column), Me.dt750_035.SalSostT107T108Column.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_035.SalSostT107T108Column), value, Me.dt750_035.SalSostT107T108Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property SalSostT107T108(bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_035.SalSostT107T108Column), Me.dt750_035.SalSostT107T108Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property SostM_SezVII_I As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_035.SostM_SezVII_IColumn), Me.dt750_035.SostM_SezVII_IColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_035.SostM_SezVII_IColumn), value, Me.dt750_035.SostM_SezVII_IColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property SostM_SezVII_I(bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_035.SostM_SezVII_IColumn), Me.dt750_035.SostM_SezVII_IColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property I_ImpSostQ96 As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_035.I_ImpSostQ96Column), Me.dt750_035.I_ImpSostQ96Column.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_035.I_ImpSostQ96Column), value, Me.dt750_035.I_ImpSostQ96Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property I_ImpSostQ96(bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_035.I_ImpSostQ96Column), Me.dt750_035.I_ImpSostQ96Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property I_ImpSostQ97 As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_035.I_ImpSostQ97Column), Me.dt750_035.I_ImpSostQ97Column.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_035.I_ImpSostQ97Column), value, Me.dt750_035.I_ImpSostQ97Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property I_ImpSostQ97(bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_035.I_ImpSostQ97Column), Me.dt750_035.I_ImpSostQ97Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property I_ImpSostQ101_1 As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_035.I_ImpSostQ101_1Column), Me.dt750_035.I_ImpSostQ101_1Column.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_035.I_ImpSostQ101_1Column), value, Me.dt750_035.I_ImpSostQ101_1Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property I_ImpSostQ101_1(bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_035.I_ImpSostQ101_1Column), Me.dt750_035.I_ImpSostQ101_1Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property I_ImpSostQ101_2 As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_035.I_ImpSostQ101_2Column), Me.dt750_035.I_ImpSostQ101_2Column.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_035.I_ImpSostQ101_2Column), value, Me.dt750_035.I_ImpSostQ101_2Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property I_ImpSostQ101_2(bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_035.I_ImpSostQ101_2Column), Me.dt750_035.I_ImpSostQ101_2Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property I_ImpSostQ105 As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_035.I_ImpSostQ105Column), Me.dt750_035.I_ImpSostQ105Column.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_035.I_ImpSostQ105Column), value, Me.dt750_035.I_ImpSostQ105Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property I_ImpSostQ105(bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_035.I_ImpSostQ105Column), Me.dt750_035.I_ImpSostQ105Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property I_SalSostT39 As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_035.I_SalSostT39Column), Me.dt750_035.I_SalSostT39Column.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_035.I_SalSostT39Column), value, Me.dt750_035.I_SalSostT39Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property I_SalSostT39(bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_035.I_SalSostT39Column), Me.dt750_035.I_SalSostT39Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property I_SalSostT105T106_II As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_035.I_SalSostT105T106_IIColumn), Me.dt750_035.I_SalSostT105T106_IIColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_035.I_SalSostT105T106_IIColumn), value, Me.dt750_035.I_SalSostT105T106_IIColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property I_SalSostT105T106_II(bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_035.I_SalSostT105T106_IIColumn), Me.dt750_035.I_SalSostT105T106_IIColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property I_SalSostT107T108 As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_035.I_SalSostT107T108Column), Me.dt750_035.I_SalSostT107T108Column.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_035.I_SalSostT107T108Column), value, Me.dt750_035.I_SalSostT107T108Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property I_SalSostT107T108(bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_035.I_SalSostT107T108Column), Me.dt750_035.I_SalSostT107T108Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property I_SostM_SezVII_I As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_035.I_SostM_SezVII_IColumn), Me.dt750_035.I_SostM_SezVII_IColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_035.I_SostM_SezVII_IColumn), value, Me.dt750_035.I_SostM_SezVII_IColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property I_SostM_SezVII_I(bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_035.I_SostM_SezVII_IColumn), Me.dt750_035.I_SostM_SezVII_IColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property ImpSost23_Q96 As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_035.ImpSost23_Q96Column), Me.dt750_035.ImpSost23_Q96Column.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_035.ImpSost23_Q96Column), value, Me.dt750_035.ImpSost23_Q96Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property ImpSost23_Q96(bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_035.ImpSost23_Q96Column), Me.dt750_035.ImpSost23_Q96Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property ImpSost23_Q97 As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_035.ImpSost23_Q97Column), Me.dt750_035.ImpSost23_Q97Column.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_035.ImpSost23_Q97Column), value, Me.dt750_035.ImpSost23_Q97Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property ImpSost23_Q97(bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_035.ImpSost23_Q97Column), Me.dt750_035.ImpSost23_Q97Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property I_ImpSost23_Q96 As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_035.I_ImpSost23_Q96Column), Me.dt750_035.I_ImpSost23_Q96Column.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_035.I_ImpSost23_Q96Column), value, Me.dt750_035.I_ImpSost23_Q96Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property I_ImpSost23_Q96(bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_035.I_ImpSost23_Q96Column), Me.dt750_035.I_ImpSost23_Q96Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property I_ImpSost23_Q97 As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_035.I_ImpSost23_Q97Column), Me.dt750_035.I_ImpSost23_Q97Column.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_035.I_ImpSost23_Q97Column), value, Me.dt750_035.I_ImpSost23_Q97Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property I_ImpSost23_Q97(bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_035.I_ImpSost23_Q97Column), Me.dt750_035.I_ImpSost23_Q97Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property ImpSostQ92Sup3_2 As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_035.ImpSostQ92Sup3_2Column), Me.dt750_035.ImpSostQ92Sup3_2Column.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_035.ImpSostQ92Sup3_2Column), value, Me.dt750_035.ImpSostQ92Sup3_2Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property ImpSostQ92Sup3_2(bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_035.ImpSostQ92Sup3_2Column), Me.dt750_035.ImpSostQ92Sup3_2Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property ImpSostQ93Sup3_2 As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_035.ImpSostQ93Sup3_2Column), Me.dt750_035.ImpSostQ93Sup3_2Column.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_035.ImpSostQ93Sup3_2Column), value, Me.dt750_035.ImpSostQ93Sup3_2Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property ImpSostQ93Sup3_2(bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_035.ImpSostQ93Sup3_2Column), Me.dt750_035.ImpSostQ93Sup3_2Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property I_ImpSostQ92Sup3_2 As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_035.I_ImpSostQ92Sup3_2Column), Me.dt750_035.I_ImpSostQ92Sup3_2Column.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_035.I_ImpSostQ92Sup3_2Column), value, Me.dt750_035.I_ImpSostQ92Sup3_2Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property I_ImpSostQ92Sup3_2(bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_035.I_ImpSostQ92Sup3_2Column), Me.dt750_035.I_ImpSostQ92Sup3_2Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property I_ImpSostQ93Sup3_2 As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_035.I_ImpSostQ93Sup3_2Column), Me.dt750_035.I_ImpSostQ93Sup3_2Column.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_035.I_ImpSostQ93Sup3_2Column), value, Me.dt750_035.I_ImpSostQ93Sup3_2Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property I_ImpSostQ93Sup3_2(bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_035.I_ImpSostQ93Sup3_2Column), Me.dt750_035.I_ImpSostQ93Sup3_2Column.ColumnName, bolNegative)
            End Get
        End Property
    End Class
    
End Class
