Option Explicit On
Option Strict On

Imports Bridator.Framework.Base.Serv_DefBase

Partial Public Class ds750_035
    Inherits DataSetBase

    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    Partial Public Class _750_035Row
        Inherits DataRowBase

        ''' <summary>
        ''' The parameterless getter is the same as calling ImpSostQ93(False). Only this form has a
        ''' setter, so values are written back without a flag. VB allows the two forms to share one
        ''' name because their parameter lists differ.
        ''' </summary>
        Public Property ImpSostQ93() As Decimal
            Get
                ' The cell and the column name must come from the same column. When an accessor is
                ' copied to add a field, change both references, or the helper gets one column's
                ' value under another column's name.
                Return GetFieldDec(Me(dt750_035.ImpSostQ93Column), dt750_035.ImpSostQ93Column.ColumnName, False)
            End Get
            Set(ByVal value As Decimal)
                ' The column name goes with the value so the base helper knows which field it is
                ' writing. The value is passed as given, with no rounding or sign check here.
                SetField(Me(dt750_035.ImpSostQ93Column), value, dt750_035.ImpSostQ93Column.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' This read-only overload passes the caller's flag to GetFieldDec unchanged. It is the
        ''' only way to read this field with the flag set to True.
        ''' </summary>
        Public ReadOnly Property ImpSostQ93(ByVal bolNegative As Boolean) As Decimal
            Get
                ' This reads the same cell as the parameterless getter. The only difference is the
                ' flag, so both forms see the same stored value.
                Return GetFieldDec(Me(dt750_035.ImpSostQ93Column), dt750_035.ImpSostQ93Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property SalSostT10() As Decimal
            Get
                Return GetFieldDec(Me(dt750_035.SalSostT10Column), dt750_035.SalSostT10Column.ColumnName, False)
            End Get
            Set(ByVal value As Decimal)
                SetField(Me(dt750_035.SalSostT10Column), value, dt750_035.SalSostT10Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property SalSostT10(ByVal bolNegative As Boolean) As Decimal
            Get
                Return GetFieldDec(Me(dt750_035.SalSostT10Column), dt750_035.SalSostT10Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property SalSostT29() As Decimal
            Get
                Return GetFieldDec(Me(dt750_035.SalSostT29Column), dt750_035.SalSostT29Column.ColumnName, False)
            End Get
            Set(ByVal value As Decimal)
                SetField(Me(dt750_035.SalSostT29Column), value, dt750_035.SalSostT29Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property SalSostT29(ByVal bolNegative As Boolean) As Decimal
            Get
                Return GetFieldDec(Me(dt750_035.SalSostT29Column), dt750_035.SalSostT29Column.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' One column backs this name, so both suffixes in the name refer to a single stored
        ''' amount, not to two separate fields.
        ''' </summary>
        Public Property SalSostT105T106() As Decimal
            Get
                Return GetFieldDec(Me(dt750_035.SalSostT105T106Column), dt750_035.SalSostT105T106Column.ColumnName, False)
            End Get
            Set(ByVal value As Decimal)
                SetField(Me(dt750_035.SalSostT105T106Column), value, dt750_035.SalSostT105T106Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property SalSostT105T106(ByVal bolNegative As Boolean) As Decimal
            Get
                Return GetFieldDec(Me(dt750_035.SalSostT105T106Column), dt750_035.SalSostT105T106Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property SalSostM17() As Decimal
            Get
                Return GetFieldDec(Me(dt750_035.SalSostM17Column), dt750_035.SalSostM17Column.ColumnName, False)
            End Get
            Set(ByVal value As Decimal)
                SetField(Me(dt750_035.SalSostM17Column), value, dt750_035.SalSostM17Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property SalSostM17(ByVal bolNegative As Boolean) As Decimal
            Get
                Return GetFieldDec(Me(dt750_035.SalSostM17Column), dt750_035.SalSostM17Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property SalSostM18() As Decimal
            Get
                Return GetFieldDec(Me(dt750_035.SalSostM18Column), dt750_035.SalSostM18Column.ColumnName, False)
            End Get
            Set(ByVal value As Decimal)
                SetField(Me(dt750_035.SalSostM18Column), value, dt750_035.SalSostM18Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property SalSostM18(ByVal bolNegative As Boolean) As Decimal
            Get
                Return GetFieldDec(Me(dt750_035.SalSostM18Column), dt750_035.SalSostM18Column.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' This follows the same pattern as the other fields: the Get is unflagged, the overload is
        ''' flagged, and the single Set has no flag.
        ''' </summary>
        Public Property SostM_SezVII() As Decimal
            Get
                Return GetFieldDec(Me(dt750_035.SostM_SezVIIColumn), dt750_035.SostM_SezVIIColumn.ColumnName, False)
            End Get
            Set(ByVal value As Decimal)
                SetField(Me(dt750_035.SostM_SezVIIColumn), value, dt750_035.SostM_SezVIIColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property SostM_SezVII(ByVal bolNegative As Boolean) As Decimal
            Get
                Return GetFieldDec(Me(dt750_035.SostM_SezVIIColumn), dt750_035.SostM_SezVIIColumn.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' TotSaldo is stored and written like any other field. Nothing in this class recomputes it
        ''' when the amounts it may total are changed, so it holds whatever was last set.
        ''' </summary>
        Public Property TotSaldo() As Decimal
            Get
                Return GetFieldDec(Me(dt750_035.TotSaldoColumn), dt750_035.TotSaldoColumn.ColumnName, False)
            End Get
            Set(ByVal value As Decimal)
                SetField(Me(dt750_035.TotSaldoColumn), value, dt750_035.TotSaldoColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property TotSaldo(ByVal bolNegative As Boolean) As Decimal
            Get
                Return GetFieldDec(Me(dt750_035.TotSaldoColumn), dt750_035.TotSaldoColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property Acc2Etica() As Decimal
            Get
                Return GetFieldDec(Me(dt750_035.Acc2EticaColumn), dt750_035.Acc2EticaColumn.ColumnName, False)
            End Get
            Set(ByVal value As Decimal)
                SetField(Me(dt750_035.Acc2EticaColumn), value, dt750_035.Acc2EticaColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property Acc2Etica(ByVal bolNegative As Boolean) As Decimal
            Get
                Return GetFieldDec(Me(dt750_035.Acc2EticaColumn), dt750_035.Acc2EticaColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property Acc2IVAFE() As Decimal
            Get
                Return GetFieldDec(Me(dt750_035.Acc2IVAFEColumn), dt750_035.Acc2IVAFEColumn.ColumnName, False)
            End Get
            Set(ByVal value As Decimal)
                SetField(Me(dt750_035.Acc2IVAFEColumn), value, dt750_035.Acc2IVAFEColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property Acc2IVAFE(ByVal bolNegative As Boolean) As Decimal
            Get
                Return GetFieldDec(Me(dt750_035.Acc2IVAFEColumn), dt750_035.Acc2IVAFEColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property Acc2IVIE() As Decimal
            Get
                Return GetFieldDec(Me(dt750_035.Acc2IVIEColumn), dt750_035.Acc2IVIEColumn.ColumnName, False)
            End Get
            Set(ByVal value As Decimal)
                SetField(Me(dt750_035.Acc2IVIEColumn), value, dt750_035.Acc2IVIEColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property Acc2IVIE(ByVal bolNegative As Boolean) As Decimal
            Get
                Return GetFieldDec(Me(dt750_035.Acc2IVIEColumn), dt750_035.Acc2IVIEColumn.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' Tot2Acc is a stored value. Setting Acc2Etica, Acc2IVAFE or Acc2IVIE does not update it
        ''' here.
        ''' </summary>
        Public Property Tot2Acc() As Decimal
            Get
                Return GetFieldDec(Me(dt750_035.Tot2AccColumn), dt750_035.Tot2AccColumn.ColumnName, False)
            End Get
            Set(ByVal value As Decimal)
                SetField(Me(dt750_035.Tot2AccColumn), value, dt750_035.Tot2AccColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property Tot2Acc(ByVal bolNegative As Boolean) As Decimal
            Get
                Return GetFieldDec(Me(dt750_035.Tot2AccColumn), dt750_035.Tot2AccColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property DirCamVersSede() As Decimal
            Get
                Return GetFieldDec(Me(dt750_035.DirCamVersSedeColumn), dt750_035.DirCamVersSedeColumn.ColumnName, False)
            End Get
            Set(ByVal value As Decimal)
                SetField(Me(dt750_035.DirCamVersSedeColumn), value, dt750_035.DirCamVersSedeColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property DirCamVersSede(ByVal bolNegative As Boolean) As Decimal
            Get
                Return GetFieldDec(Me(dt750_035.DirCamVersSedeColumn), dt750_035.DirCamVersSedeColumn.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' The I_ fields are separate columns from the similarly named fields without the prefix.
        ''' Writing one does not change the other.
        ''' </summary>
        Public Property I_SalIrap() As Decimal
            Get
                Return GetFieldDec(Me(dt750_035.I_SalIrapColumn), dt750_035.I_SalIrapColumn.ColumnName, False)
            End Get
            Set(ByVal value As Decimal)
                SetField(Me(dt750_035.I_SalIrapColumn), value, dt750_035.I_SalIrapColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property I_SalIrap(ByVal bolNegative As Boolean) As Decimal
            Get
                Return GetFieldDec(Me(dt750_035.I_SalIrapColumn), dt750_035.I_SalIrapColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property I_Acc1Irap() As Decimal
            Get
                Return GetFieldDec(Me(dt750_035.I_Acc1IrapColumn), dt750_035.I_Acc1IrapColumn.ColumnName, False)
            End Get
            Set(ByVal value As Decimal)
                SetField(Me(dt750_035.I_Acc1IrapColumn), value, dt750_035.I_Acc1IrapColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property I_Acc1Irap(ByVal bolNegative As Boolean) As Decimal
            Get
                Return GetFieldDec(Me(dt750_035.I_Acc1IrapColumn), dt750_035.I_Acc1IrapColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property I_Acc2Irap() As Decimal
            Get
                Return GetFieldDec(Me(dt750_035.I_Acc2IrapColumn), dt750_035.I_Acc2IrapColumn.ColumnName, False)
            End Get
            Set(ByVal value As Decimal)
                SetField(Me(dt750_035.I_Acc2IrapColumn), value, dt750_035.I_Acc2IrapColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property I_Acc2Irap(ByVal bolNegative As Boolean) As Decimal
            Get
                Return GetFieldDec(Me(dt750_035.I_Acc2IrapColumn), dt750_035.I_Acc2IrapColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property I_ImpSostQ49() As Decimal
            Get
                Return GetFieldDec(Me(dt750_035.I_ImpSostQ49Column), dt750_035.I_ImpSostQ49Column.ColumnName, False)
            End Get
            Set(ByVal value As Decimal)
                SetField(Me(dt750_035.I_ImpSostQ49Column), value, dt750_035.I_ImpSostQ49Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property I_ImpSostQ49(ByVal bolNegative As Boolean) As Decimal
            Get
                Return GetFieldDec(Me(dt750_035.I_ImpSostQ49Column), dt750_035.I_ImpSostQ49Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property I_Acc1Etica() As Decimal
            Get
                Return GetFieldDec(Me(dt750_035.I_Acc1EticaColumn), dt750_035.I_Acc1EticaColumn.ColumnName, False)
            End Get
            Set(ByVal value As Decimal)
                SetField(Me(dt750_035.I_Acc1EticaColumn), value, dt750_035.I_Acc1EticaColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property I_Acc1Etica(ByVal bolNegative As Boolean) As Decimal
            Get
                Return GetFieldDec(Me(dt750_035.I_Acc1EticaColumn), dt750_035.I_Acc1EticaColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property I_DirCamPrinc() As Decimal
            Get
                Return GetFieldDec(Me(dt750_035.I_DirCamPrincColumn), dt750_035.I_DirCamPrincColumn.ColumnName, False)
            End Get
            Set(ByVal value As Decimal)
                SetField(Me(dt750_035.I_DirCamPrincColumn), value, dt750_035.I_DirCamPrincColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property I_DirCamPrinc(ByVal bolNegative As Boolean) As Decimal
            Get
                Return GetFieldDec(Me(dt750_035.I_DirCamPrincColumn), dt750_035.I_DirCamPrincColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property I_DirCamUniLoc() As Decimal
            Get
                Return GetFieldDec(Me(dt750_035.I_DirCamUniLocColumn), dt750_035.I_DirCamUniLocColumn.ColumnName, False)
            End Get
            Set(ByVal value As Decimal)
                SetField(Me(dt750_035.I_DirCamUniLocColumn), value, dt750_035.I_DirCamUniLocColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property I_DirCamUniLoc(ByVal bolNegative As Boolean) As Decimal
            Get
                Return GetFieldDec(Me(dt750_035.I_DirCamUniLocColumn), dt750_035.I_DirCamUniLocColumn.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' I_DirCamTot is stored on bridator own. Changing I_DirCamPrinc or I_DirCamUniLoc does not
        ''' update it in this class.
        ''' </summary>
        Public Property I_DirCamTot() As Decimal
            Get
                Return GetFieldDec(Me(dt750_035.I_DirCamTotColumn), dt750_035.I_DirCamTotColumn.ColumnName, False)
            End Get
            Set(ByVal value As Decimal)
                SetField(Me(dt750_035.I_DirCamTotColumn), value, dt750_035.I_DirCamTotColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property I_DirCamTot(ByVal bolNegative As Boolean) As Decimal
            Get
                Return GetFieldDec(Me(dt750_035.I_DirCamTotColumn), dt750_035.I_DirCamTotColumn.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' This is the last field in the row. New amount fields should repeat the same three parts:
        ''' the unflagged Get with bridator Set, and the flagged read-only overload.
        ''' </summary>
        Public Property I_IvaStuE() As Decimal
            Get
                Return GetFieldDec(Me(dt750_035.I_IvaStuEColumn), dt750_035.I_IvaStuEColumn.ColumnName, False)
            End Get
            Set(ByVal value As Decimal)
                SetField(Me(dt750_035.I_IvaStuEColumn), value, dt750_035.I_IvaStuEColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property I_IvaStuE(ByVal bolNegative As Boolean) As Decimal
            Get
                Return GetFieldDec(Me(dt750_035.I_IvaStuEColumn), dt750_035.I_IvaStuEColumn.ColumnName, bolNegative)
            End Get
        End Property

    End Class

End Class
