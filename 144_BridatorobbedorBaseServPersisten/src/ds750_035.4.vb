Imports Bridator.Framework.Base.Serv_DefBase

Partial Public Class ds750_035
    Inherits DataSetBase


    Partial Public Class _750_035Row
        Inherits DataRowBase

#Region " Properties "

        ''' <summary>
        ''' Each amount comes as a pair: this read/write property and a read-only overload that
        ''' takes bolNegative. Because the name is overloaded, both declarations carry Overloads,
        ''' and VB requires that once either one does.
        ''' </summary>
        Public Overloads Property SalIrap() As Decimal
            Get
                ' The cell value and the column name are both taken from the same column object,
                ' so they cannot drift apart. Keep that pairing when adding a field. The plain
                ' getter always passes False as the flag, so it returns the same as
                ' SalIrap(False).
                Return MyBase.GetFieldDec(Me(Me.dt750_035.SalIrapColumn), Me.dt750_035.SalIrapColumn.ColumnName, False)
            End Get
            Set(ByVal value As Decimal)
                ' SetField receives the cell's current content along with the new value and the
                ' column name. Any comparison, conversion or change tracking happens there, not
                ' here. Because value is a Decimal, a caller assigning Nothing arrives here as 0.
                MyBase.SetField(Me(Me.dt750_035.SalIrapColumn), value, Me.dt750_035.SalIrapColumn.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' This overload has no setter because the flag only affects how the value is read. To
        ''' store an amount, use the parameterless property.
        ''' </summary>
        Public Overloads ReadOnly Property SalIrap(ByVal bolNegative As Boolean) As Decimal
            Get
                ' bolNegative is passed through unchanged, and this row does no sign handling of
                ' bridator own. SalIrap(True) and SalIrap differ only by what GetFieldDec does with the
                ' flag.
                Return MyBase.GetFieldDec(Me(Me.dt750_035.SalIrapColumn), Me.dt750_035.SalIrapColumn.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' Acc1Irap and Acc2Irap are separate columns with no link in this class. Writing one never
        ''' touches the other or SalIrap.
        ''' </summary>
        Public Overloads Property Acc1Irap() As Decimal
            Get
                Return MyBase.GetFieldDec(Me(Me.dt750_035.Acc1IrapColumn), Me.dt750_035.Acc1IrapColumn.ColumnName, False)
            End Get
            Set(ByVal value As Decimal)
                MyBase.SetField(Me(Me.dt750_035.Acc1IrapColumn), value, Me.dt750_035.Acc1IrapColumn.ColumnName)
            End Set
        End Property

        Public Overloads ReadOnly Property Acc1Irap(ByVal bolNegative As Boolean) As Decimal
            Get
                Return MyBase.GetFieldDec(Me(Me.dt750_035.Acc1IrapColumn), Me.dt750_035.Acc1IrapColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Overloads Property Acc2Irap() As Decimal
            Get
                Return MyBase.GetFieldDec(Me(Me.dt750_035.Acc2IrapColumn), Me.dt750_035.Acc2IrapColumn.ColumnName, False)
            End Get
            Set(ByVal value As Decimal)
                MyBase.SetField(Me(Me.dt750_035.Acc2IrapColumn), value, Me.dt750_035.Acc2IrapColumn.ColumnName)
            End Set
        End Property

        Public Overloads ReadOnly Property Acc2Irap(ByVal bolNegative As Boolean) As Decimal
            Get
                Return MyBase.GetFieldDec(Me(Me.dt750_035.Acc2IrapColumn), Me.dt750_035.Acc2IrapColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Overloads Property ImpSostQ49() As Decimal
            Get
                Return MyBase.GetFieldDec(Me(Me.dt750_035.ImpSostQ49Column), Me.dt750_035.ImpSostQ49Column.ColumnName, False)
            End Get
            Set(ByVal value As Decimal)
                MyBase.SetField(Me(Me.dt750_035.ImpSostQ49Column), value, Me.dt750_035.ImpSostQ49Column.ColumnName)
            End Set
        End Property

        Public Overloads ReadOnly Property ImpSostQ49(ByVal bolNegative As Boolean) As Decimal
            Get
                Return MyBase.GetFieldDec(Me(Me.dt750_035.ImpSostQ49Column), Me.dt750_035.ImpSostQ49Column.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' This row has only a first ethics-fund advance column; there is no Acc2Etica counterpart
        ''' to keep in step with it.
        ''' </summary>
        Public Overloads Property Acc1Etica() As Decimal
            Get
                Return MyBase.GetFieldDec(Me(Me.dt750_035.Acc1EticaColumn), Me.dt750_035.Acc1EticaColumn.ColumnName, False)
            End Get
            Set(ByVal value As Decimal)
                MyBase.SetField(Me(Me.dt750_035.Acc1EticaColumn), value, Me.dt750_035.Acc1EticaColumn.ColumnName)
            End Set
        End Property

        Public Overloads ReadOnly Property Acc1Etica(ByVal bolNegative As Boolean) As Decimal
            Get
                Return MyBase.GetFieldDec(Me(Me.dt750_035.Acc1EticaColumn), Me.dt750_035.Acc1EticaColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Overloads Property DirCamPrinc() As Decimal
            Get
                Return MyBase.GetFieldDec(Me(Me.dt750_035.DirCamPrincColumn), Me.dt750_035.DirCamPrincColumn.ColumnName, False)
            End Get
            Set(ByVal value As Decimal)
                MyBase.SetField(Me(Me.dt750_035.DirCamPrincColumn), value, Me.dt750_035.DirCamPrincColumn.ColumnName)
            End Set
        End Property

        Public Overloads ReadOnly Property DirCamPrinc(ByVal bolNegative As Boolean) As Decimal
            Get
                Return MyBase.GetFieldDec(Me(Me.dt750_035.DirCamPrincColumn), Me.dt750_035.DirCamPrincColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Overloads Property DirCamUniLoc() As Decimal
            Get
                Return MyBase.GetFieldDec(Me(Me.dt750_035.DirCamUniLocColumn), Me.dt750_035.DirCamUniLocColumn.ColumnName, False)
            End Get
            Set(ByVal value As Decimal)
                MyBase.SetField(Me(Me.dt750_035.DirCamUniLocColumn), value, Me.dt750_035.DirCamUniLocColumn.ColumnName)
            End Set
        End Property

        Public Overloads ReadOnly Property DirCamUniLoc(ByVal bolNegative As Boolean) As Decimal
            Get
                Return MyBase.GetFieldDec(Me(Me.dt750_035.DirCamUniLocColumn), Me.dt750_035.DirCamUniLocColumn.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' DirCamTot is a stored column, not computed from DirCamPrinc and DirCamUniLoc. Setting
        ''' DirCamPrinc = 100 and DirCamUniLoc = 50 leaves DirCamTot at whatever it held before. The
        ''' caller must write 150 itself if the total has to match.
        ''' </summary>
        Public Overloads Property DirCamTot() As Decimal
            Get
                Return MyBase.GetFieldDec(Me(Me.dt750_035.DirCamTotColumn), Me.dt750_035.DirCamTotColumn.ColumnName, False)
            End Get
            Set(ByVal value As Decimal)
                MyBase.SetField(Me(Me.dt750_035.DirCamTotColumn), value, Me.dt750_035.DirCamTotColumn.ColumnName)
            End Set
        End Property

        Public Overloads ReadOnly Property DirCamTot(ByVal bolNegative As Boolean) As Decimal
            Get
                Return MyBase.GetFieldDec(Me(Me.dt750_035.DirCamTotColumn), Me.dt750_035.DirCamTotColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Overloads Property IvaStuE() As Decimal
            Get
                Return MyBase.GetFieldDec(Me(Me.dt750_035.IvaStuEColumn), Me.dt750_035.IvaStuEColumn.ColumnName, False)
            End Get
            Set(ByVal value As Decimal)
                MyBase.SetField(Me(Me.dt750_035.IvaStuEColumn), value, Me.dt750_035.IvaStuEColumn.ColumnName)
            End Set
        End Property

        Public Overloads ReadOnly Property IvaStuE(ByVal bolNegative As Boolean) As Decimal
            Get
                Return MyBase.GetFieldDec(Me(Me.dt750_035.IvaStuEColumn), Me.dt750_035.IvaStuEColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Overloads Property IvaStuF() As Decimal
            Get
                Return MyBase.GetFieldDec(Me(Me.dt750_035.IvaStuFColumn), Me.dt750_035.IvaStuFColumn.ColumnName, False)
            End Get
            Set(ByVal value As Decimal)
                MyBase.SetField(Me(Me.dt750_035.IvaStuFColumn), value, Me.dt750_035.IvaStuFColumn.ColumnName)
            End Set
        End Property

        Public Overloads ReadOnly Property IvaStuF(ByVal bolNegative As Boolean) As Decimal
            Get
                Return MyBase.GetFieldDec(Me(Me.dt750_035.IvaStuFColumn), Me.dt750_035.IvaStuFColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Overloads Property IvaStuG() As Decimal
            Get
                Return MyBase.GetFieldDec(Me(Me.dt750_035.IvaStuGColumn), Me.dt750_035.IvaStuGColumn.ColumnName, False)
            End Get
            Set(ByVal value As Decimal)
                MyBase.SetField(Me(Me.dt750_035.IvaStuGColumn), value, Me.dt750_035.IvaStuGColumn.ColumnName)
            End Set
        End Property

        Public Overloads ReadOnly Property IvaStuG(ByVal bolNegative As Boolean) As Decimal
            Get
                Return MyBase.GetFieldDec(Me(Me.dt750_035.IvaStuGColumn), Me.dt750_035.IvaStuGColumn.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' IvaStu is also stored on bridator own. Nothing here sums IvaStuE, IvaStuF and IvaStuG into
        ''' it, so writing those three leaves this cell unchanged.
        ''' </summary>
        Public Overloads Property IvaStu() As Decimal
            Get
                Return MyBase.GetFieldDec(Me(Me.dt750_035.IvaStuColumn), Me.dt750_035.IvaStuColumn.ColumnName, False)
            End Get
            Set(ByVal value As Decimal)
                MyBase.SetField(Me(Me.dt750_035.IvaStuColumn), value, Me.dt750_035.IvaStuColumn.ColumnName)
            End Set
        End Property

        Public Overloads ReadOnly Property IvaStu(ByVal bolNegative As Boolean) As Decimal
            Get
                Return MyBase.GetFieldDec(Me(Me.dt750_035.IvaStuColumn), Me.dt750_035.IvaStuColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Overloads Property SalSostQ8() As Decimal
            Get
                Return MyBase.GetFieldDec(Me(Me.dt750_035.SalSostQ8Column), Me.dt750_035.SalSostQ8Column.ColumnName, False)
            End Get
            Set(ByVal value As Decimal)
                MyBase.SetField(Me(Me.dt750_035.SalSostQ8Column), value, Me.dt750_035.SalSostQ8Column.ColumnName)
            End Set
        End Property

        Public Overloads ReadOnly Property SalSostQ8(ByVal bolNegative As Boolean) As Decimal
            Get
                Return MyBase.GetFieldDec(Me(Me.dt750_035.SalSostQ8Column), Me.dt750_035.SalSostQ8Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Overloads Property ImpSostQ14() As Decimal
            Get
                Return MyBase.GetFieldDec(Me(Me.dt750_035.ImpSostQ14Column), Me.dt750_035.ImpSostQ14Column.ColumnName, False)
            End Get
            Set(ByVal value As Decimal)
                MyBase.SetField(Me(Me.dt750_035.ImpSostQ14Column), value, Me.dt750_035.ImpSostQ14Column.ColumnName)
            End Set
        End Property

        Public Overloads ReadOnly Property ImpSostQ14(ByVal bolNegative As Boolean) As Decimal
            Get
                Return MyBase.GetFieldDec(Me(Me.dt750_035.ImpSostQ14Column), Me.dt750_035.ImpSostQ14Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Overloads Property ImpSostQ19() As Decimal
            Get
                Return MyBase.GetFieldDec(Me(Me.dt750_035.ImpSostQ19Column), Me.dt750_035.ImpSostQ19Column.ColumnName, False)
            End Get
            Set(ByVal value As Decimal)
                MyBase.SetField(Me(Me.dt750_035.ImpSostQ19Column), value, Me.dt750_035.ImpSostQ19Column.ColumnName)
            End Set
        End Property

        Public Overloads ReadOnly Property ImpSostQ19(ByVal bolNegative As Boolean) As Decimal
            Get
                Return MyBase.GetFieldDec(Me(Me.dt750_035.ImpSostQ19Column), Me.dt750_035.ImpSostQ19Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Overloads Property ImpSostQ24() As Decimal
            Get
                Return MyBase.GetFieldDec(Me(Me.dt750_035.ImpSostQ24Column), Me.dt750_035.ImpSostQ24Column.ColumnName, False)
            End Get
            Set(ByVal value As Decimal)
                MyBase.SetField(Me(Me.dt750_035.ImpSostQ24Column), value, Me.dt750_035.ImpSostQ24Column.ColumnName)
            End Set
        End Property

        Public Overloads ReadOnly Property ImpSostQ24(ByVal bolNegative As Boolean) As Decimal
            Get
                Return MyBase.GetFieldDec(Me(Me.dt750_035.ImpSostQ24Column), Me.dt750_035.ImpSostQ24Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Overloads Property ImpSostQ25c4() As Decimal
            Get
                Return MyBase.GetFieldDec(Me(Me.dt750_035.ImpSostQ25c4Column), Me.dt750_035.ImpSostQ25c4Column.ColumnName, False)
            End Get
            Set(ByVal value As Decimal)
                MyBase.SetField(Me(Me.dt750_035.ImpSostQ25c4Column), value, Me.dt750_035.ImpSostQ25c4Column.ColumnName)
            End Set
        End Property

        Public Overloads ReadOnly Property ImpSostQ25c4(ByVal bolNegative As Boolean) As Decimal
            Get
                Return MyBase.GetFieldDec(Me(Me.dt750_035.ImpSostQ25c4Column), Me.dt750_035.ImpSostQ25c4Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Overloads Property ImpSostQ25c6() As Decimal
            Get
                Return MyBase.GetFieldDec(Me(Me.dt750_035.ImpSostQ25c6Column), Me.dt750_035.ImpSostQ25c6Column.ColumnName, False)
            End Get
            Set(ByVal value As Decimal)
                MyBase.SetField(Me(Me.dt750_035.ImpSostQ25c6Column), value, Me.dt750_035.ImpSostQ25c6Column.ColumnName)
            End Set
        End Property

        Public Overloads ReadOnly Property ImpSostQ25c6(ByVal bolNegative As Boolean) As Decimal
            Get
                Return MyBase.GetFieldDec(Me(Me.dt750_035.ImpSostQ25c6Column), Me.dt750_035.ImpSostQ25c6Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Overloads Property ImpSostQ28() As Decimal
            Get
                Return MyBase.GetFieldDec(Me(Me.dt750_035.ImpSostQ28Column), Me.dt750_035.ImpSostQ28Column.ColumnName, False)
            End Get
            Set(ByVal value As Decimal)
                MyBase.SetField(Me(Me.dt750_035.ImpSostQ28Column), value, Me.dt750_035.ImpSostQ28Column.ColumnName)
            End Set
        End Property

        Public Overloads ReadOnly Property ImpSostQ28(ByVal bolNegative As Boolean) As Decimal
            Get
                Return MyBase.GetFieldDec(Me(Me.dt750_035.ImpSostQ28Column), Me.dt750_035.ImpSostQ28Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Overloads Property ImpSostQ69_1() As Decimal
            Get
                Return MyBase.GetFieldDec(Me(Me.dt750_035.ImpSostQ69_1Column), Me.dt750_035.ImpSostQ69_1Column.ColumnName, False)
            End Get
            Set(ByVal value As Decimal)
                MyBase.SetField(Me(Me.dt750_035.ImpSostQ69_1Column), value, Me.dt750_035.ImpSostQ69_1Column.ColumnName)
            End Set
        End Property

        Public Overloads ReadOnly Property ImpSostQ69_1(ByVal bolNegative As Boolean) As Decimal
            Get
                Return MyBase.GetFieldDec(Me(Me.dt750_035.ImpSostQ69_1Column), Me.dt750_035.ImpSostQ69_1Column.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' This name is ImpSosNoleggio, with no "t" after "Sos", so a search for the ImpSost prefix
        ''' will not find it. The property and bridator column accessor must keep exactly this spelling
        ''' together.
        ''' </summary>
        Public Overloads Property ImpSosNoleggio() As Decimal
            Get
                Return MyBase.GetFieldDec(Me(Me.dt750_035.ImpSosNoleggioColumn), Me.dt750_035.ImpSosNoleggioColumn.ColumnName, False)
            End Get
            Set(ByVal value As Decimal)
                MyBase.SetField(Me(Me.dt750_035.ImpSosNoleggioColumn), value, Me.dt750_035.ImpSosNoleggioColumn.ColumnName)
            End Set
        End Property

        Public Overloads ReadOnly Property ImpSosNoleggio(ByVal bolNegative As Boolean) As Decimal
            Get
                Return MyBase.GetFieldDec(Me(Me.dt750_035.ImpSosNoleggioColumn), Me.dt750_035.ImpSosNoleggioColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Overloads Property ImpSostQ92() As Decimal
            Get
                Return MyBase.GetFieldDec(Me(Me.dt750_035.ImpSostQ92Column), Me.dt750_035.ImpSostQ92Column.ColumnName, False)
            End Get
            Set(ByVal value As Decimal)
                MyBase.SetField(Me(Me.dt750_035.ImpSostQ92Column), value, Me.dt750_035.ImpSostQ92Column.ColumnName)
            End Set
        End Property

        Public Overloads ReadOnly Property ImpSostQ92(ByVal bolNegative As Boolean) As Decimal
            Get
                Return MyBase.GetFieldDec(Me(Me.dt750_035.ImpSostQ92Column), Me.dt750_035.ImpSostQ92Column.ColumnName, bolNegative)
            End Get
        End Property

#End Region


    End Class

End Class
