Imports Bridator.Framework.Base.Serv_DefBase

Partial Public Class ds750_Obbligatori
    Inherits DataSetBase

    Partial Public Class _750_035Row
        Inherits DataRowBase

        ''' <summary>
        ''' Each amount has two accessors. This read-write property always passes False as the
        ''' third argument of GetFieldDec. The one-argument overload below is read-only and
        ''' forwards the caller's flag unchanged. Writes can only go through this form.
        ''' </summary>
        Public Overloads Property ImpSostQ93() As Decimal
            Get
                ' The column object supplies both the cell value and the name passed with it,
                ' so the two cannot drift apart if the column is renamed in the table. Reading
                ' Me(column) on a row in the Deleted state throws in ADO.NET, so callers must
                ' not use these getters on deleted rows.
                Return GetFieldDec(Me(dt750_035.ImpSostQ93Column), dt750_035.ImpSostQ93Column.ColumnName, False)
            End Get
            Set(ByVal Value As Decimal)
                ' The current cell value is read as the first argument before SetField runs.
                ' Because of that, the setter also throws on a deleted row, even though it
                ' only writes.
                SetField(Me(dt750_035.ImpSostQ93Column), Value, dt750_035.ImpSostQ93Column.ColumnName)
            End Set
        End Property
        ''' <summary>
        ''' No access modifier is given, so this overload is Public by default in Visual Basic.
        ''' It differs from the property above only by the Boolean parameter. Any value other
        ''' than False is forwarded as is; this class applies no sign change itself.
        ''' </summary>
        Overloads ReadOnly Property ImpSostQ93(ByVal bolNegative As Boolean) As Decimal
            Get
                ' The result depends only on the stored cell and the flag. Calling this with
                ' False gives the same value as the parameterless ImpSostQ93.
                Return GetFieldDec(Me(dt750_035.ImpSostQ93Column), dt750_035.ImpSostQ93Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Overloads Property SalSostT10() As Decimal
            Get
                Return GetFieldDec(Me(dt750_035.SalSostT10Column), dt750_035.SalSostT10Column.ColumnName, False)
            End Get
            Set(ByVal Value As Decimal)
                SetField(Me(dt750_035.SalSostT10Column), Value, dt750_035.SalSostT10Column.ColumnName)
            End Set
        End Property
        Overloads ReadOnly Property SalSostT10(ByVal bolNegative As Boolean) As Decimal
            Get
                Return GetFieldDec(Me(dt750_035.SalSostT10Column), dt750_035.SalSostT10Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Overloads Property SalSostT29() As Decimal
            Get
                Return GetFieldDec(Me(dt750_035.SalSostT29Column), dt750_035.SalSostT29Column.ColumnName, False)
            End Get
            Set(ByVal Value As Decimal)
                SetField(Me(dt750_035.SalSostT29Column), Value, dt750_035.SalSostT29Column.ColumnName)
            End Set
        End Property
        Overloads ReadOnly Property SalSostT29(ByVal bolNegative As Boolean) As Decimal
            Get
                Return GetFieldDec(Me(dt750_035.SalSostT29Column), dt750_035.SalSostT29Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Overloads Property SalSostT105T106() As Decimal
            Get
                Return GetFieldDec(Me(dt750_035.SalSostT105T106Column), dt750_035.SalSostT105T106Column.ColumnName, False)
            End Get
            Set(ByVal Value As Decimal)
                SetField(Me(dt750_035.SalSostT105T106Column), Value, dt750_035.SalSostT105T106Column.ColumnName)
            End Set
        End Property
        Overloads ReadOnly Property SalSostT105T106(ByVal bolNegative As Boolean) As Decimal
            Get
                Return GetFieldDec(Me(dt750_035.SalSostT105T106Column), dt750_035.SalSostT105T106Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Overloads Property SalSostM17() As Decimal
            Get
                Return GetFieldDec(Me(dt750_035.SalSostM17Column), dt750_035.SalSostM17Column.ColumnName, False)
            End Get
            Set(ByVal Value As Decimal)
                SetField(Me(dt750_035.SalSostM17Column), Value, dt750_035.SalSostM17Column.ColumnName)
            End Set
        End Property
        Overloads ReadOnly Property SalSostM17(ByVal bolNegative As Boolean) As Decimal
            Get
                Return GetFieldDec(Me(dt750_035.SalSostM17Column), dt750_035.SalSostM17Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Overloads Property SalSostM18() As Decimal
            Get
                Return GetFieldDec(Me(dt750_035.SalSostM18Column), dt750_035.SalSostM18Column.ColumnName, False)
            End Get
            Set(ByVal Value As Decimal)
                SetField(Me(dt750_035.SalSostM18Column), Value, dt750_035.SalSostM18Column.ColumnName)
            End Set
        End Property
        Overloads ReadOnly Property SalSostM18(ByVal bolNegative As Boolean) As Decimal
            Get
                Return GetFieldDec(Me(dt750_035.SalSostM18Column), dt750_035.SalSostM18Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Overloads Property SostM_SezVII() As Decimal
            Get
                Return GetFieldDec(Me(dt750_035.SostM_SezVIIColumn), dt750_035.SostM_SezVIIColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Decimal)
                SetField(Me(dt750_035.SostM_SezVIIColumn), Value, dt750_035.SostM_SezVIIColumn.ColumnName)
            End Set
        End Property
        Overloads ReadOnly Property SostM_SezVII(ByVal bolNegative As Boolean) As Decimal
            Get
                Return GetFieldDec(Me(dt750_035.SostM_SezVIIColumn), dt750_035.SostM_SezVIIColumn.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' TotSaldo is stored in bridator own column and is not computed here. None of the setters
        ''' in this class touch any column but their own, so changing SalSost* or ImpSost*
        ''' values leaves this total as it was. The code that fills the row must keep it
        ''' consistent.
        ''' </summary>
        Public Overloads Property TotSaldo() As Decimal
            Get
                Return GetFieldDec(Me(dt750_035.TotSaldoColumn), dt750_035.TotSaldoColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Decimal)
                SetField(Me(dt750_035.TotSaldoColumn), Value, dt750_035.TotSaldoColumn.ColumnName)
            End Set
        End Property
        Overloads ReadOnly Property TotSaldo(ByVal bolNegative As Boolean) As Decimal
            Get
                Return GetFieldDec(Me(dt750_035.TotSaldoColumn), dt750_035.TotSaldoColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Overloads Property Acc2Etica() As Decimal
            Get
                Return GetFieldDec(Me(dt750_035.Acc2EticaColumn), dt750_035.Acc2EticaColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Decimal)
                SetField(Me(dt750_035.Acc2EticaColumn), Value, dt750_035.Acc2EticaColumn.ColumnName)
            End Set
        End Property
        Overloads ReadOnly Property Acc2Etica(ByVal bolNegative As Boolean) As Decimal
            Get
                Return GetFieldDec(Me(dt750_035.Acc2EticaColumn), dt750_035.Acc2EticaColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Overloads Property Acc2IVAFE() As Decimal
            Get
                Return GetFieldDec(Me(dt750_035.Acc2IVAFEColumn), dt750_035.Acc2IVAFEColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Decimal)
                SetField(Me(dt750_035.Acc2IVAFEColumn), Value, dt750_035.Acc2IVAFEColumn.ColumnName)
            End Set
        End Property
        Overloads ReadOnly Property Acc2IVAFE(ByVal bolNegative As Boolean) As Decimal
            Get
                Return GetFieldDec(Me(dt750_035.Acc2IVAFEColumn), dt750_035.Acc2IVAFEColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Overloads Property Acc2IVIE() As Decimal
            Get
                Return GetFieldDec(Me(dt750_035.Acc2IVIEColumn), dt750_035.Acc2IVIEColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Decimal)
                SetField(Me(dt750_035.Acc2IVIEColumn), Value, dt750_035.Acc2IVIEColumn.ColumnName)
            End Set
        End Property
        Overloads ReadOnly Property Acc2IVIE(ByVal bolNegative As Boolean) As Decimal
            Get
                Return GetFieldDec(Me(dt750_035.Acc2IVIEColumn), dt750_035.Acc2IVIEColumn.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' Tot2Acc is also stored rather than derived. Setting Acc2Etica, Acc2IVAFE or Acc2IVIE
        ''' does not update it, so whoever writes those amounts must write this total as well.
        ''' </summary>
        Public Overloads Property Tot2Acc() As Decimal
            Get
                Return GetFieldDec(Me(dt750_035.Tot2AccColumn), dt750_035.Tot2AccColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Decimal)
                SetField(Me(dt750_035.Tot2AccColumn), Value, dt750_035.Tot2AccColumn.ColumnName)
            End Set
        End Property
        Overloads ReadOnly Property Tot2Acc(ByVal bolNegative As Boolean) As Decimal
            Get
                Return GetFieldDec(Me(dt750_035.Tot2AccColumn), dt750_035.Tot2AccColumn.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' This property follows the same pattern as the others: one Decimal column, with a
        ''' read-only overload that forwards the Boolean flag to GetFieldDec.
        ''' </summary>
        Public Overloads Property DirCamVersSede() As Decimal
            Get
                Return GetFieldDec(Me(dt750_035.DirCamVersSedeColumn), dt750_035.DirCamVersSedeColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Decimal)
                SetField(Me(dt750_035.DirCamVersSedeColumn), Value, dt750_035.DirCamVersSedeColumn.ColumnName)
            End Set
        End Property
        Overloads ReadOnly Property DirCamVersSede(ByVal bolNegative As Boolean) As Decimal
            Get
                Return GetFieldDec(Me(dt750_035.DirCamVersSedeColumn), dt750_035.DirCamVersSedeColumn.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' The I_ prefixed properties map to columns of the same names in this table. Each one
        ''' is read and written independently of the unprefixed properties above, even where the
        ''' names are alike, such as I_Acc1Etica and Acc2Etica.
        ''' </summary>
        Public Overloads Property I_SalIrap() As Decimal
            Get
                Return GetFieldDec(Me(dt750_035.I_SalIrapColumn), dt750_035.I_SalIrapColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Decimal)
                SetField(Me(dt750_035.I_SalIrapColumn), Value, dt750_035.I_SalIrapColumn.ColumnName)
            End Set
        End Property
        Overloads ReadOnly Property I_SalIrap(ByVal bolNegative As Boolean) As Decimal
            Get
                Return GetFieldDec(Me(dt750_035.I_SalIrapColumn), dt750_035.I_SalIrapColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Overloads Property I_Acc1Irap() As Decimal
            Get
                Return GetFieldDec(Me(dt750_035.I_Acc1IrapColumn), dt750_035.I_Acc1IrapColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Decimal)
                SetField(Me(dt750_035.I_Acc1IrapColumn), Value, dt750_035.I_Acc1IrapColumn.ColumnName)
            End Set
        End Property
        Overloads ReadOnly Property I_Acc1Irap(ByVal bolNegative As Boolean) As Decimal
            Get
                Return GetFieldDec(Me(dt750_035.I_Acc1IrapColumn), dt750_035.I_Acc1IrapColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Overloads Property I_Acc2Irap() As Decimal
            Get
                Return GetFieldDec(Me(dt750_035.I_Acc2IrapColumn), dt750_035.I_Acc2IrapColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Decimal)
                SetField(Me(dt750_035.I_Acc2IrapColumn), Value, dt750_035.I_Acc2IrapColumn.ColumnName)
            End Set
        End Property
        Overloads ReadOnly Property I_Acc2Irap(ByVal bolNegative As Boolean) As Decimal
            Get
                Return GetFieldDec(Me(dt750_035.I_Acc2IrapColumn), dt750_035.I_Acc2IrapColumn.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' I_ImpSostQ49 has bridator own column, separate from ImpSostQ93. Writing one never changes
        ''' the other.
        ''' </summary>
        Public Overloads Property I_ImpSostQ49() As Decimal
            Get
                Return GetFieldDec(Me(dt750_035.I_ImpSostQ49Column), dt750_035.I_ImpSostQ49Column.ColumnName, False)
            End Get
            Set(ByVal Value As Decimal)
                SetField(Me(dt750_035.I_ImpSostQ49Column), Value, dt750_035.I_ImpSostQ49Column.ColumnName)
            End Set
        End Property
        Overloads ReadOnly Property I_ImpSostQ49(ByVal bolNegative As Boolean) As Decimal
            Get
                Return GetFieldDec(Me(dt750_035.I_ImpSostQ49Column), dt750_035.I_ImpSostQ49Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Overloads Property I_Acc1Etica() As Decimal
            Get
                Return GetFieldDec(Me(dt750_035.I_Acc1EticaColumn), dt750_035.I_Acc1EticaColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Decimal)
                SetField(Me(dt750_035.I_Acc1EticaColumn), Value, dt750_035.I_Acc1EticaColumn.ColumnName)
            End Set
        End Property
        Overloads ReadOnly Property I_Acc1Etica(ByVal bolNegative As Boolean) As Decimal
            Get
                Return GetFieldDec(Me(dt750_035.I_Acc1EticaColumn), dt750_035.I_Acc1EticaColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Overloads Property I_DirCamPrinc() As Decimal
            Get
                Return GetFieldDec(Me(dt750_035.I_DirCamPrincColumn), dt750_035.I_DirCamPrincColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Decimal)
                SetField(Me(dt750_035.I_DirCamPrincColumn), Value, dt750_035.I_DirCamPrincColumn.ColumnName)
            End Set
        End Property
        Overloads ReadOnly Property I_DirCamPrinc(ByVal bolNegative As Boolean) As Decimal
            Get
                Return GetFieldDec(Me(dt750_035.I_DirCamPrincColumn), dt750_035.I_DirCamPrincColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Overloads Property I_DirCamUniLoc() As Decimal
            Get
                Return GetFieldDec(Me(dt750_035.I_DirCamUniLocColumn), dt750_035.I_DirCamUniLocColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Decimal)
                SetField(Me(dt750_035.I_DirCamUniLocColumn), Value, dt750_035.I_DirCamUniLocColumn.ColumnName)
            End Set
        End Property
        Overloads ReadOnly Property I_DirCamUniLoc(ByVal bolNegative As Boolean) As Decimal
            Get
                Return GetFieldDec(Me(dt750_035.I_DirCamUniLocColumn), dt750_035.I_DirCamUniLocColumn.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' I_DirCamTot is a stored total, like TotSaldo and Tot2Acc. Writing I_DirCamPrinc or
        ''' I_DirCamUniLoc leaves it unchanged, so the code that fills these columns has to set
        ''' it too.
        ''' </summary>
        Public Overloads Property I_DirCamTot() As Decimal
            Get
                Return GetFieldDec(Me(dt750_035.I_DirCamTotColumn), dt750_035.I_DirCamTotColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Decimal)
                SetField(Me(dt750_035.I_DirCamTotColumn), Value, dt750_035.I_DirCamTotColumn.ColumnName)
            End Set
        End Property
        Overloads ReadOnly Property I_DirCamTot(ByVal bolNegative As Boolean) As Decimal
            Get
                Return GetFieldDec(Me(dt750_035.I_DirCamTotColumn), dt750_035.I_DirCamTotColumn.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' This is the last accessor pair for the table. When a column is added, it needs both
        ''' the read-write property and the read-only Boolean overload, both using the same
        ''' column object, to match the pattern above.
        ''' </summary>
        Public Overloads Property I_IvaStuE() As Decimal
            Get
                Return GetFieldDec(Me(dt750_035.I_IvaStuEColumn), dt750_035.I_IvaStuEColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Decimal)
                SetField(Me(dt750_035.I_IvaStuEColumn), Value, dt750_035.I_IvaStuEColumn.ColumnName)
            End Set
        End Property
        Overloads ReadOnly Property I_IvaStuE(ByVal bolNegative As Boolean) As Decimal
            Get
                Return GetFieldDec(Me(dt750_035.I_IvaStuEColumn), dt750_035.I_IvaStuEColumn.ColumnName, bolNegative)
            End Get
        End Property

    End Class
End Class
