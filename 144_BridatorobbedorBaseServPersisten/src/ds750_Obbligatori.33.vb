Option Strict Off
Option Explicit On


Partial Public Class ds750_Obbligatori
    Inherits Bridator.Framework.Base.Serv_DefBase.DataSetBase

    Partial Public Class _750_035Row
        Inherits Bridator.Framework.Base.Serv_DefBase.DataRowBase

        ''' <summary>
        ''' Only a read-only, flag-taking accessor exists for QSez24Q102, so this class offers no
        ''' way to write the column. The writable I_QSez24Q102 below is a separate column.
        ''' </summary>
        Public ReadOnly Property QSez24Q102(ByVal bolNegative As Boolean) As Decimal
            Get
                ' The caller's flag is passed through unchanged. This line calls the same
                ' inherited GetFieldDec that the Me-qualified calls use.
                Return GetFieldDec(Me(Me.dt750_035.QSez24Q102Column), Me.dt750_035.QSez24Q102Column.ColumnName, bolNegative)
            End Get
        End Property

        '******** BEGIN AUTOMATCH
        Public Property IVAFE_Comp() As Decimal
            Get
                ' The parameterless getter always passes False, so IVAFE_Comp returns the same as
                ' IVAFE_Comp(False). Every read-write property in this class, except QSez24Q102,
                ' follows this rule.
                Return Me.GetFieldDec(Me(Me.dt750_035.IVAFE_CompColumn), Me.dt750_035.IVAFE_CompColumn.ColumnName, False)
            End Get
            Set(ByVal value As Decimal)
                ' Writes carry no sign flag; the flag affects reads only. The column name travels
                ' with the cell value on both the read and the write path.
                Me.SetField(Me(Me.dt750_035.IVAFE_CompColumn), value, Me.dt750_035.IVAFE_CompColumn.ColumnName)
            End Set
        End Property
        ''' <summary>
        ''' VB tells the two IVAFE_Comp members apart only by the Boolean parameter. IVAFE_Comp
        ''' reads through the read-write property, and IVAFE_Comp(True) reads through this one.
        ''' </summary>
        Public ReadOnly Property IVAFE_Comp(ByVal bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_035.IVAFE_CompColumn), Me.dt750_035.IVAFE_CompColumn.ColumnName, bolNegative)
            End Get

        End Property
        ''' <summary>
        ''' This follows the same pair pattern as IVAFE_Comp. It uses bridator own column, so the two
        ''' values are never read from the same cell.
        ''' </summary>
        Public Property IVIE_Comp() As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_035.IVIE_CompColumn), Me.dt750_035.IVIE_CompColumn.ColumnName, False)
            End Get
            Set(ByVal value As Decimal)
                Me.SetField(Me(Me.dt750_035.IVIE_CompColumn), value, Me.dt750_035.IVIE_CompColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property IVIE_Comp(ByVal bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_035.IVIE_CompColumn), Me.dt750_035.IVIE_CompColumn.ColumnName, bolNegative)
            End Get

        End Property
        Public Property I_SalIVAFE() As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_035.I_SalIVAFEColumn), Me.dt750_035.I_SalIVAFEColumn.ColumnName, False)
            End Get
            Set(ByVal value As Decimal)
                Me.SetField(Me(Me.dt750_035.I_SalIVAFEColumn), value, Me.dt750_035.I_SalIVAFEColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property I_SalIVAFE(ByVal bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_035.I_SalIVAFEColumn), Me.dt750_035.I_SalIVAFEColumn.ColumnName, bolNegative)
            End Get

        End Property
        Public Property I_Acc1IVAFE() As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_035.I_Acc1IVAFEColumn), Me.dt750_035.I_Acc1IVAFEColumn.ColumnName, False)
            End Get
            Set(ByVal value As Decimal)
                Me.SetField(Me(Me.dt750_035.I_Acc1IVAFEColumn), value, Me.dt750_035.I_Acc1IVAFEColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property I_Acc1IVAFE(ByVal bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_035.I_Acc1IVAFEColumn), Me.dt750_035.I_Acc1IVAFEColumn.ColumnName, bolNegative)
            End Get

        End Property
        Public Property I_SalIVIE() As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_035.I_SalIVIEColumn), Me.dt750_035.I_SalIVIEColumn.ColumnName, False)
            End Get
            Set(ByVal value As Decimal)
                Me.SetField(Me(Me.dt750_035.I_SalIVIEColumn), value, Me.dt750_035.I_SalIVIEColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property I_SalIVIE(ByVal bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_035.I_SalIVIEColumn), Me.dt750_035.I_SalIVIEColumn.ColumnName, bolNegative)
            End Get

        End Property
        Public Property I_Acc1IVIE() As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_035.I_Acc1IVIEColumn), Me.dt750_035.I_Acc1IVIEColumn.ColumnName, False)
            End Get
            Set(ByVal value As Decimal)
                Me.SetField(Me(Me.dt750_035.I_Acc1IVIEColumn), value, Me.dt750_035.I_Acc1IVIEColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property I_Acc1IVIE(ByVal bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_035.I_Acc1IVIEColumn), Me.dt750_035.I_Acc1IVIEColumn.ColumnName, bolNegative)
            End Get

        End Property
        '******** END AUTOMATCH
        Public Property I_QSez24Q102() As Decimal
            Get
                ' This is the writable counterpart in name only; it targets I_QSez24Q102Column,
                ' not QSez24Q102Column.
                Return Me.GetFieldDec(Me(Me.dt750_035.I_QSez24Q102Column), Me.dt750_035.I_QSez24Q102Column.ColumnName, False)
            End Get
            Set(ByVal value As Decimal)
                Me.SetField(Me(Me.dt750_035.I_QSez24Q102Column), value, Me.dt750_035.I_QSez24Q102Column.ColumnName)
            End Set
        End Property
        ''' <summary>
        ''' It has the same flag semantics as the parameterless getter, which passes False.
        ''' </summary>
        Public ReadOnly Property I_QSez24Q102(ByVal bolNegative As Boolean) As Decimal
            Get
                Return GetFieldDec(Me(Me.dt750_035.I_QSez24Q102Column), Me.dt750_035.I_QSez24Q102Column.ColumnName, bolNegative)
            End Get
        End Property
        '******** BEGIN AUTOMATCH
        Public Property I_IVAFE_Comp() As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_035.I_IVAFE_CompColumn), Me.dt750_035.I_IVAFE_CompColumn.ColumnName, False)
            End Get
            Set(ByVal value As Decimal)
                Me.SetField(Me(Me.dt750_035.I_IVAFE_CompColumn), value, Me.dt750_035.I_IVAFE_CompColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property I_IVAFE_Comp(ByVal bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_035.I_IVAFE_CompColumn), Me.dt750_035.I_IVAFE_CompColumn.ColumnName, bolNegative)
            End Get

        End Property
        Public Property I_IVIE_Comp() As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_035.I_IVIE_CompColumn), Me.dt750_035.I_IVIE_CompColumn.ColumnName, False)
            End Get
            Set(ByVal value As Decimal)
                Me.SetField(Me(Me.dt750_035.I_IVIE_CompColumn), value, Me.dt750_035.I_IVIE_CompColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property I_IVIE_Comp(ByVal bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_035.I_IVIE_CompColumn), Me.dt750_035.I_IVIE_CompColumn.ColumnName, bolNegative)
            End Get

        End Property
        ''' <summary>
        ''' The counters from here on are Long and read through GetFieldlong rather than
        ''' GetFieldDec. A caller compiled with Option Strict Off can assign a Decimal here, and VB
        ''' then rounds half to even: 2.5 stores 2 and 3.5 stores 4.
        ''' </summary>
        Public Property X2Comp() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_035.X2CompColumn), Me.dt750_035.X2CompColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                Me.SetField(Me(Me.dt750_035.X2CompColumn), value, Me.dt750_035.X2CompColumn.ColumnName)
            End Set
        End Property
        ''' <summary>
        ''' The sign flag is offered for the Long counters as well. X2Comp returns the same as
        ''' X2Comp(False).
        ''' </summary>
        Public ReadOnly Property X2Comp(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_035.X2CompColumn), Me.dt750_035.X2CompColumn.ColumnName, bolNegative)
            End Get

        End Property
        Public Property X4Comp() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_035.X4CompColumn), Me.dt750_035.X4CompColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                Me.SetField(Me(Me.dt750_035.X4CompColumn), value, Me.dt750_035.X4CompColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property X4Comp(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_035.X4CompColumn), Me.dt750_035.X4CompColumn.ColumnName, bolNegative)
            End Get

        End Property
        Public Property X20Comp() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_035.X20CompColumn), Me.dt750_035.X20CompColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                Me.SetField(Me(Me.dt750_035.X20CompColumn), value, Me.dt750_035.X20CompColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property X20Comp(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_035.X20CompColumn), Me.dt750_035.X20CompColumn.ColumnName, bolNegative)
            End Get

        End Property
        Public Property X23Comp() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_035.X23CompColumn), Me.dt750_035.X23CompColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                Me.SetField(Me(Me.dt750_035.X23CompColumn), value, Me.dt750_035.X23CompColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property X23Comp(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_035.X23CompColumn), Me.dt750_035.X23CompColumn.ColumnName, bolNegative)
            End Get

        End Property
        ''' <summary>
        ''' The I_ counters mirror the X counters with separate columns. Setting X2Comp leaves
        ''' I_X2Comp untouched.
        ''' </summary>
        Public Property I_X2Comp() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_035.I_X2CompColumn), Me.dt750_035.I_X2CompColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                Me.SetField(Me(Me.dt750_035.I_X2CompColumn), value, Me.dt750_035.I_X2CompColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property I_X2Comp(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_035.I_X2CompColumn), Me.dt750_035.I_X2CompColumn.ColumnName, bolNegative)
            End Get

        End Property
        Public Property I_X20Comp() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_035.I_X20CompColumn), Me.dt750_035.I_X20CompColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                Me.SetField(Me(Me.dt750_035.I_X20CompColumn), value, Me.dt750_035.I_X20CompColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property I_X20Comp(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_035.I_X20CompColumn), Me.dt750_035.I_X20CompColumn.ColumnName, bolNegative)
            End Get

        End Property
        ''' <summary>
        ''' In this class, I_X23Comp is declared before I_X4Comp. Position in the class has no
        ''' effect on which column is read.
        ''' </summary>
        Public Property I_X23Comp() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_035.I_X23CompColumn), Me.dt750_035.I_X23CompColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                Me.SetField(Me(Me.dt750_035.I_X23CompColumn), value, Me.dt750_035.I_X23CompColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property I_X23Comp(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_035.I_X23CompColumn), Me.dt750_035.I_X23CompColumn.ColumnName, bolNegative)
            End Get

        End Property
        Public Property I_X4Comp() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_035.I_X4CompColumn), Me.dt750_035.I_X4CompColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                Me.SetField(Me(Me.dt750_035.I_X4CompColumn), value, Me.dt750_035.I_X4CompColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property I_X4Comp(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_035.I_X4CompColumn), Me.dt750_035.I_X4CompColumn.ColumnName, bolNegative)
            End Get

        End Property
        '******** END AUTOMATCH
        Public Property ImpSostQ96() As Decimal
            Get
                ' The substitute tax amounts return to Decimal and GetFieldDec, with False as the
                ' default flag.
                Return Me.GetFieldDec(Me(Me.dt750_035.ImpSostQ96Column), Me.dt750_035.ImpSostQ96Column.ColumnName, False)
            End Get
            Set(ByVal value As Decimal)
                Me.SetField(Me(Me.dt750_035.ImpSostQ96Column), value, Me.dt750_035.ImpSostQ96Column.ColumnName)
            End Set
        End Property
        Public ReadOnly Property ImpSostQ96(ByVal bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_035.ImpSostQ96Column), Me.dt750_035.ImpSostQ96Column.ColumnName, bolNegative)
            End Get

        End Property
        Public Property ImpSostQ97() As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_035.ImpSostQ97Column), Me.dt750_035.ImpSostQ97Column.ColumnName, False)
            End Get
            Set(ByVal value As Decimal)
                Me.SetField(Me(Me.dt750_035.ImpSostQ97Column), value, Me.dt750_035.ImpSostQ97Column.ColumnName)
            End Set
        End Property
        Public ReadOnly Property ImpSostQ97(ByVal bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_035.ImpSostQ97Column), Me.dt750_035.ImpSostQ97Column.ColumnName, bolNegative)
            End Get

        End Property
        ''' <summary>
        ''' ImpSostQ101_1 and ImpSostQ101_2 are independent columns. Nothing here keeps them
        ''' consistent with each other.
        ''' </summary>
        Public Property ImpSostQ101_1() As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_035.ImpSostQ101_1Column), Me.dt750_035.ImpSostQ101_1Column.ColumnName, False)
            End Get
            Set(ByVal value As Decimal)
                Me.SetField(Me(Me.dt750_035.ImpSostQ101_1Column), value, Me.dt750_035.ImpSostQ101_1Column.ColumnName)
            End Set
        End Property
        Public ReadOnly Property ImpSostQ101_1(ByVal bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_035.ImpSostQ101_1Column), Me.dt750_035.ImpSostQ101_1Column.ColumnName, bolNegative)
            End Get

        End Property
        Public Property ImpSostQ101_2() As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_035.ImpSostQ101_2Column), Me.dt750_035.ImpSostQ101_2Column.ColumnName, False)
            End Get
            Set(ByVal value As Decimal)
                Me.SetField(Me(Me.dt750_035.ImpSostQ101_2Column), value, Me.dt750_035.ImpSostQ101_2Column.ColumnName)
            End Set
        End Property
        Public ReadOnly Property ImpSostQ101_2(ByVal bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_035.ImpSostQ101_2Column), Me.dt750_035.ImpSostQ101_2Column.ColumnName, bolNegative)
            End Get

        End Property
        ''' <summary>
        ''' Unlike bridator neighbours, ImpSostQ105 has no Boolean overload, so ImpSostQ105(True) does
        ''' not resolve to a property here. Reads always go through the False path.
        ''' </summary>
        Public Property ImpSostQ105() As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_035.ImpSostQ105Column), Me.dt750_035.ImpSostQ105Column.ColumnName, False)
            End Get
            Set(ByVal value As Decimal)
                Me.SetField(Me(Me.dt750_035.ImpSostQ105Column), value, Me.dt750_035.ImpSostQ105Column.ColumnName)
            End Set
        End Property
    End Class

End Class
