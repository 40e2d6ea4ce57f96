Partial Public Class dsTraIMP_Dichiarazione
    Inherits Bridator.Framework.Base.Serv_DefBase.DataSetBase

    Partial Public Class _IMP_072Row
        Inherits Bridator.Framework.Base.Serv_DefBase.DataRowBase

        ''' <summary>
        ''' Whole-number amount stored in the UtiTraspUnico column. The getter always passes False
        ''' as the sign flag; use get_UtiTraspUnico to choose the flag.
        ''' </summary>
        Public Property UtiTraspUnico() As Long
            Get
                ' Fetch the column object once so the read and the write-back address the same
                ' cell.
                Dim objCol As DataColumn = dtIMP_072.UtiTraspUnicoColumn
                ' Raw cell content, which may be DBNull. Converting it to Long is left to
                ' GetFieldlong.
                Dim myValue As Object = Me(objCol)
                ' GetFieldlong receives both the raw cell and the column name, so a conversion
                ' problem can be tied to this column.
                UtiTraspUnico = Me.GetFieldlong(myValue, dtIMP_072.UtiTraspUnicoColumn.ColumnName, False)
                ' Store the cell again so that any change the helper made to myValue stays in the
                ' row. This is an ordinary row assignment, so reading the property also writes to
                ' the row. Keep this line after the GetFieldlong call; moving it earlier would
                ' lose such a change.
                Me(objCol) = myValue
            End Get
            Set(ByVal Value As Long)
                ' Same column lookup as in the getter, so both directions use one cell.
                Dim objCol As DataColumn = dtIMP_072.UtiTraspUnicoColumn
                ' Current cell content, passed to SetField together with the new value.
                Dim myValue As Object = Me(objCol)
                ' SetField decides what goes into myValue from the incoming Long. The row is only
                ' updated by the next line.
                Me.SetField(myValue, Value, dtIMP_072.UtiTraspUnicoColumn.ColumnName)
                ' Commit the value SetField left in myValue. Without this line the setter would
                ' not change the row.
                Me(objCol) = myValue
            End Set
        End Property
        ''' <summary>
        ''' Getter with the sign flag supplied by the caller. With bolNegative False it follows the
        ''' same path as the property getter.
        ''' </summary>
        Overloads Function get_UtiTraspUnico(ByVal bolNegative As Boolean) As Long
            Dim objCol As DataColumn = dtIMP_072.UtiTraspUnicoColumn
            Dim myValue As Object = Me(objCol)
            ' The flag is passed through unchanged, so any sign handling happens inside
            ' GetFieldlong.
            get_UtiTraspUnico = Me.GetFieldlong(myValue, dtIMP_072.UtiTraspUnicoColumn.ColumnName, bolNegative)
            ' Write-back as in the property getter. This read also assigns the cell.
            Me(objCol) = myValue
        End Function
        ''' <summary>
        ''' ProvImmNoStrum column. Same read, convert, write-back order as UtiTraspUnico.
        ''' </summary>
        Public Property ProvImmNoStrum() As Long
            Get
                Dim objCol As DataColumn = dtIMP_072.ProvImmNoStrumColumn
                Dim myValue As Object = Me(objCol)
                ProvImmNoStrum = Me.GetFieldlong(myValue, dtIMP_072.ProvImmNoStrumColumn.ColumnName, False)
                Me(objCol) = myValue
            End Get
            Set(ByVal Value As Long)
                Dim objCol As DataColumn = dtIMP_072.ProvImmNoStrumColumn
                Dim myValue As Object = Me(objCol)
                Me.SetField(myValue, Value, dtIMP_072.ProvImmNoStrumColumn.ColumnName)
                Me(objCol) = myValue
            End Set
        End Property
        ''' <summary>
        ''' Flag-taking read of ProvImmNoStrum. The cell is written back after conversion.
        ''' </summary>
        Overloads Function get_ProvImmNoStrum(ByVal bolNegative As Boolean) As Long
            Dim objCol As DataColumn = dtIMP_072.ProvImmNoStrumColumn
            Dim myValue As Object = Me(objCol)
            get_ProvImmNoStrum = Me.GetFieldlong(myValue, dtIMP_072.ProvImmNoStrumColumn.ColumnName, bolNegative)
            Me(objCol) = myValue
        End Function
        ''' <summary>
        ''' Util95c6 column, using the shared pattern. The column must exist on the table or the
        ''' lookup fails.
        ''' </summary>
        Public Property Util95c6() As Long
            Get
                Dim objCol As DataColumn = dtIMP_072.Util95c6Column
                Dim myValue As Object = Me(objCol)
                Util95c6 = Me.GetFieldlong(myValue, dtIMP_072.Util95c6Column.ColumnName, False)
                Me(objCol) = myValue
            End Get
            Set(ByVal Value As Long)
                Dim objCol As DataColumn = dtIMP_072.Util95c6Column
                Dim myValue As Object = Me(objCol)
                Me.SetField(myValue, Value, dtIMP_072.Util95c6Column.ColumnName)
                Me(objCol) = myValue
            End Set
        End Property
        ''' <summary>
        ''' Flag-taking read of Util95c6. Passing False gives the property getter's result.
        ''' </summary>
        Overloads Function get_Util95c6(ByVal bolNegative As Boolean) As Long
            Dim objCol As DataColumn = dtIMP_072.Util95c6Column
            Dim myValue As Object = Me(objCol)
            get_Util95c6 = Me.GetFieldlong(myValue, dtIMP_072.Util95c6Column.ColumnName, bolNegative)
            Me(objCol) = myValue
        End Function
        ''' <summary>
        ''' Comp95c5 column. Both getter and setter assign the cell back after calling the helper.
        ''' </summary>
        Public Property Comp95c5() As Long
            Get
                Dim objCol As DataColumn = dtIMP_072.Comp95c5Column
                Dim myValue As Object = Me(objCol)
                Comp95c5 = Me.GetFieldlong(myValue, dtIMP_072.Comp95c5Column.ColumnName, False)
                Me(objCol) = myValue
            End Get
            Set(ByVal Value As Long)
                Dim objCol As DataColumn = dtIMP_072.Comp95c5Column
                Dim myValue As Object = Me(objCol)
                Me.SetField(myValue, Value, dtIMP_072.Comp95c5Column.ColumnName)
                Me(objCol) = myValue
            End Set
        End Property
        ''' <summary>
        ''' Flag-taking read of Comp95c5.
        ''' </summary>
        Overloads Function get_Comp95c5(ByVal bolNegative As Boolean) As Long
            Dim objCol As DataColumn = dtIMP_072.Comp95c5Column
            Dim myValue As Object = Me(objCol)
            get_Comp95c5 = Me.GetFieldlong(myValue, dtIMP_072.Comp95c5Column.ColumnName, bolNegative)
            Me(objCol) = myValue
        End Function
        ''' <summary>
        ''' Comp95c5_NoSoc column. It is a separate cell from Comp95c5, and nothing here keeps the
        ''' two in step.
        ''' </summary>
        Public Property Comp95c5_NoSoc() As Long
            Get
                Dim objCol As DataColumn = dtIMP_072.Comp95c5_NoSocColumn
                Dim myValue As Object = Me(objCol)
                Comp95c5_NoSoc = Me.GetFieldlong(myValue, dtIMP_072.Comp95c5_NoSocColumn.ColumnName, False)
                Me(objCol) = myValue
            End Get
            Set(ByVal Value As Long)
                Dim objCol As DataColumn = dtIMP_072.Comp95c5_NoSocColumn
                Dim myValue As Object = Me(objCol)
                Me.SetField(myValue, Value, dtIMP_072.Comp95c5_NoSocColumn.ColumnName)
                Me(objCol) = myValue
            End Set
        End Property
        ''' <summary>
        ''' Flag-taking read of Comp95c5_NoSoc.
        ''' </summary>
        Overloads Function get_Comp95c5_NoSoc(ByVal bolNegative As Boolean) As Long
            Dim objCol As DataColumn = dtIMP_072.Comp95c5_NoSocColumn
            Dim myValue As Object = Me(objCol)
            get_Comp95c5_NoSoc = Me.GetFieldlong(myValue, dtIMP_072.Comp95c5_NoSocColumn.ColumnName, bolNegative)
            Me(objCol) = myValue
        End Function
        ''' <summary>
        ''' Comp95c5_Prof column, a separate cell from the other Comp95c5 amounts.
        ''' </summary>
        Public Property Comp95c5_Prof() As Long
            Get
                Dim objCol As DataColumn = dtIMP_072.Comp95c5_ProfColumn
                Dim myValue As Object = Me(objCol)
                Comp95c5_Prof = Me.GetFieldlong(myValue, dtIMP_072.Comp95c5_ProfColumn.ColumnName, False)
                Me(objCol) = myValue
            End Get
            Set(ByVal Value As Long)
                Dim objCol As DataColumn = dtIMP_072.Comp95c5_ProfColumn
                Dim myValue As Object = Me(objCol)
                Me.SetField(myValue, Value, dtIMP_072.Comp95c5_ProfColumn.ColumnName)
                Me(objCol) = myValue
            End Set
        End Property
        ''' <summary>
        ''' Flag-taking read of Comp95c5_Prof.
        ''' </summary>
        Overloads Function get_Comp95c5_Prof(ByVal bolNegative As Boolean) As Long
            Dim objCol As DataColumn = dtIMP_072.Comp95c5_ProfColumn
            Dim myValue As Object = Me(objCol)
            get_Comp95c5_Prof = Me.GetFieldlong(myValue, dtIMP_072.Comp95c5_ProfColumn.ColumnName, bolNegative)
            Me(objCol) = myValue
        End Function
        ''' <summary>
        ''' Comp95c5_CoCoCo column, a separate cell from the other Comp95c5 amounts.
        ''' </summary>
        Public Property Comp95c5_CoCoCo() As Long
            Get
                Dim objCol As DataColumn = dtIMP_072.Comp95c5_CoCoCoColumn
                Dim myValue As Object = Me(objCol)
                Comp95c5_CoCoCo = Me.GetFieldlong(myValue, dtIMP_072.Comp95c5_CoCoCoColumn.ColumnName, False)
                Me(objCol) = myValue
            End Get
            Set(ByVal Value As Long)
                Dim objCol As DataColumn = dtIMP_072.Comp95c5_CoCoCoColumn
                Dim myValue As Object = Me(objCol)
                Me.SetField(myValue, Value, dtIMP_072.Comp95c5_CoCoCoColumn.ColumnName)
                Me(objCol) = myValue
            End Set
        End Property
        ''' <summary>
        ''' Flag-taking read of Comp95c5_CoCoCo.
        ''' </summary>
        Overloads Function get_Comp95c5_CoCoCo(ByVal bolNegative As Boolean) As Long
            Dim objCol As DataColumn = dtIMP_072.Comp95c5_CoCoCoColumn
            Dim myValue As Object = Me(objCol)
            get_Comp95c5_CoCoCo = Me.GetFieldlong(myValue, dtIMP_072.Comp95c5_CoCoCoColumn.ColumnName, bolNegative)
            Me(objCol) = myValue
        End Function
        ''' <summary>
        ''' UtiCompTOT column. The accessor only stores and returns the value; nothing here computes
        ''' it from other columns.
        ''' </summary>
        Public Property UtiCompTOT() As Long
            Get
                Dim objCol As DataColumn = dtIMP_072.UtiCompTOTColumn
                Dim myValue As Object = Me(objCol)
                UtiCompTOT = Me.GetFieldlong(myValue, dtIMP_072.UtiCompTOTColumn.ColumnName, False)
                Me(objCol) = myValue
            End Get
            Set(ByVal Value As Long)
                Dim objCol As DataColumn = dtIMP_072.UtiCompTOTColumn
                Dim myValue As Object = Me(objCol)
                Me.SetField(myValue, Value, dtIMP_072.UtiCompTOTColumn.ColumnName)
                Me(objCol) = myValue
            End Set
        End Property
        ''' <summary>
        ''' Flag-taking read of UtiCompTOT.
        ''' </summary>
        Overloads Function get_UtiCompTOT(ByVal bolNegative As Boolean) As Long
            Dim objCol As DataColumn = dtIMP_072.UtiCompTOTColumn
            Dim myValue As Object = Me(objCol)
            get_UtiCompTOT = Me.GetFieldlong(myValue, dtIMP_072.UtiCompTOTColumn.ColumnName, bolNegative)
            Me(objCol) = myValue
        End Function
        ''' <summary>
        ''' Sval_106TOT column. Like UtiCompTOT, it is stored as given and not derived here.
        ''' </summary>
        Public Property Sval_106TOT() As Long
            Get
                Dim objCol As DataColumn = dtIMP_072.Sval_106TOTColumn
                Dim myValue As Object = Me(objCol)
                Sval_106TOT = Me.GetFieldlong(myValue, dtIMP_072.Sval_106TOTColumn.ColumnName, False)
                Me(objCol) = myValue
            End Get
            Set(ByVal Value As Long)
                Dim objCol As DataColumn = dtIMP_072.Sval_106TOTColumn
                Dim myValue As Object = Me(objCol)
                Me.SetField(myValue, Value, dtIMP_072.Sval_106TOTColumn.ColumnName)
                Me(objCol) = myValue
            End Set
        End Property
        ''' <summary>
        ''' Flag-taking read of Sval_106TOT.
        ''' </summary>
        Overloads Function get_Sval_106TOT(ByVal bolNegative As Boolean) As Long
            Dim objCol As DataColumn = dtIMP_072.Sval_106TOTColumn
            Dim myValue As Object = Me(objCol)
            get_Sval_106TOT = Me.GetFieldlong(myValue, dtIMP_072.Sval_106TOTColumn.ColumnName, bolNegative)
            Me(objCol) = myValue
        End Function
        ''' <summary>
        ''' RisSinistriAltro column, using the shared read, convert, write-back order.
        ''' </summary>
        Public Property RisSinistriAltro() As Long
            Get
                Dim objCol As DataColumn = dtIMP_072.RisSinistriAltroColumn
                Dim myValue As Object = Me(objCol)
                RisSinistriAltro = Me.GetFieldlong(myValue, dtIMP_072.RisSinistriAltroColumn.ColumnName, False)
                Me(objCol) = myValue
            End Get
            Set(ByVal Value As Long)
                Dim objCol As DataColumn = dtIMP_072.RisSinistriAltroColumn
                Dim myValue As Object = Me(objCol)
                Me.SetField(myValue, Value, dtIMP_072.RisSinistriAltroColumn.ColumnName)
                Me(objCol) = myValue
            End Set
        End Property
        ''' <summary>
        ''' Flag-taking read of RisSinistriAltro.
        ''' </summary>
        Overloads Function get_RisSinistriAltro(ByVal bolNegative As Boolean) As Long
            Dim objCol As DataColumn = dtIMP_072.RisSinistriAltroColumn
            Dim myValue As Object = Me(objCol)
            get_RisSinistriAltro = Me.GetFieldlong(myValue, dtIMP_072.RisSinistriAltroColumn.ColumnName, bolNegative)
            Me(objCol) = myValue
        End Function
        ''' <summary>
        ''' RisSinistriC3 column.
        ''' </summary>
        Public Property RisSinistriC3() As Long
            Get
                Dim objCol As DataColumn = dtIMP_072.RisSinistriC3Column
                Dim myValue As Object = Me(objCol)
                RisSinistriC3 = Me.GetFieldlong(myValue, dtIMP_072.RisSinistriC3Column.ColumnName, False)
                Me(objCol) = myValue
            End Get
            Set(ByVal Value As Long)
                Dim objCol As DataColumn = dtIMP_072.RisSinistriC3Column
                Dim myValue As Object = Me(objCol)
                Me.SetField(myValue, Value, dtIMP_072.RisSinistriC3Column.ColumnName)
                Me(objCol) = myValue
            End Set
        End Property
        ''' <summary>
        ''' Flag-taking read of RisSinistriC3.
        ''' </summary>
        Overloads Function get_RisSinistriC3(ByVal bolNegative As Boolean) As Long
            Dim objCol As DataColumn = dtIMP_072.RisSinistriC3Column
            Dim myValue As Object = Me(objCol)
            get_RisSinistriC3 = Me.GetFieldlong(myValue, dtIMP_072.RisSinistriC3Column.ColumnName, bolNegative)
            Me(objCol) = myValue
        End Function
        ''' <summary>
        ''' RisSinistriPerPrec column.
        ''' </summary>
        Public Property RisSinistriPerPrec() As Long
            Get
                Dim objCol As DataColumn = dtIMP_072.RisSinistriPerPrecColumn
                Dim myValue As Object = Me(objCol)
                RisSinistriPerPrec = Me.GetFieldlong(myValue, dtIMP_072.RisSinistriPerPrecColumn.ColumnName, False)
                Me(objCol) = myValue
            End Get
            Set(ByVal Value As Long)
                Dim objCol As DataColumn = dtIMP_072.RisSinistriPerPrecColumn
                Dim myValue As Object = Me(objCol)
                Me.SetField(myValue, Value, dtIMP_072.RisSinistriPerPrecColumn.ColumnName)
                Me(objCol) = myValue
            End Set
        End Property
        ''' <summary>
        ''' Flag-taking read of RisSinistriPerPrec.
        ''' </summary>
        Overloads Function get_RisSinistriPerPrec(ByVal bolNegative As Boolean) As Long
            Dim objCol As DataColumn = dtIMP_072.RisSinistriPerPrecColumn
            Dim myValue As Object = Me(objCol)
            get_RisSinistriPerPrec = Me.GetFieldlong(myValue, dtIMP_072.RisSinistriPerPrecColumn.ColumnName, bolNegative)
            Me(objCol) = myValue
        End Function
        ''' <summary>
        ''' RisTecniche_c3 column.
        ''' </summary>
        Public Property RisTecniche_c3() As Long
            Get
                Dim objCol As DataColumn = dtIMP_072.RisTecniche_c3Column
                Dim myValue As Object = Me(objCol)
                RisTecniche_c3 = Me.GetFieldlong(myValue, dtIMP_072.RisTecniche_c3Column.ColumnName, False)
                Me(objCol) = myValue
            End Get
            Set(ByVal Value As Long)
                Dim objCol As DataColumn = dtIMP_072.RisTecniche_c3Column
                Dim myValue As Object = Me(objCol)
                Me.SetField(myValue, Value, dtIMP_072.RisTecniche_c3Column.ColumnName)
                Me(objCol) = myValue
            End Set
        End Property
        ''' <summary>
        ''' Flag-taking read of RisTecniche_c3.
        ''' </summary>
        Overloads Function get_RisTecniche_c3(ByVal bolNegative As Boolean) As Long
            Dim objCol As DataColumn = dtIMP_072.RisTecniche_c3Column
            Dim myValue As Object = Me(objCol)
            get_RisTecniche_c3 = Me.GetFieldlong(myValue, dtIMP_072.RisTecniche_c3Column.ColumnName, bolNegative)
            Me(objCol) = myValue
        End Function
        ''' <summary>
        ''' RisSinistriTOT column. It is stored independently, and setting the RisSinistri parts
        ''' does not update it.
        ''' </summary>
        Public Property RisSinistriTOT() As Long
            Get
                Dim objCol As DataColumn = dtIMP_072.RisSinistriTOTColumn
                Dim myValue As Object = Me(objCol)
                RisSinistriTOT = Me.GetFieldlong(myValue, dtIMP_072.RisSinistriTOTColumn.ColumnName, False)
                Me(objCol) = myValue
            End Get
            Set(ByVal Value As Long)
                Dim objCol As DataColumn = dtIMP_072.RisSinistriTOTColumn
                Dim myValue As Object = Me(objCol)
                Me.SetField(myValue, Value, dtIMP_072.RisSinistriTOTColumn.ColumnName)
                Me(objCol) = myValue
            End Set
        End Property
        ''' <summary>
        ''' Flag-taking read of RisSinistriTOT.
        ''' </summary>
        Overloads Function get_RisSinistriTOT(ByVal bolNegative As Boolean) As Long
            Dim objCol As DataColumn = dtIMP_072.RisSinistriTOTColumn
            Dim myValue As Object = Me(objCol)
            get_RisSinistriTOT = Me.GetFieldlong(myValue, dtIMP_072.RisSinistriTOTColumn.ColumnName, bolNegative)
            Me(objCol) = myValue
        End Function
        ''' <summary>
        ''' SpeNewCostDed column.
        ''' </summary>
        Public Property SpeNewCostDed() As Long
            Get
                Dim objCol As DataColumn = dtIMP_072.SpeNewCostDedColumn
                Dim myValue As Object = Me(objCol)
                SpeNewCostDed = Me.GetFieldlong(myValue, dtIMP_072.SpeNewCostDedColumn.ColumnName, False)
                Me(objCol) = myValue
            End Get
            Set(ByVal Value As Long)
                Dim objCol As DataColumn = dtIMP_072.SpeNewCostDedColumn
                Dim myValue As Object = Me(objCol)
                Me.SetField(myValue, Value, dtIMP_072.SpeNewCostDedColumn.ColumnName)
                Me(objCol) = myValue
            End Set
        End Property
        ''' <summary>
        ''' Flag-taking read of SpeNewCostDed.
        ''' </summary>
        Overloads Function get_SpeNewCostDed(ByVal bolNegative As Boolean) As Long
            Dim objCol As DataColumn = dtIMP_072.SpeNewCostDedColumn
            Dim myValue As Object = Me(objCol)
            get_SpeNewCostDed = Me.GetFieldlong(myValue, dtIMP_072.SpeNewCostDedColumn.ColumnName, bolNegative)
            Me(objCol) = myValue
        End Function
        ''' <summary>
        ''' SpesePiuEsDim column.
        ''' </summary>
        Public Property SpesePiuEsDim() As Long
            Get
                Dim objCol As DataColumn = dtIMP_072.SpesePiuEsDimColumn
                Dim myValue As Object = Me(objCol)
                SpesePiuEsDim = Me.GetFieldlong(myValue, dtIMP_072.SpesePiuEsDimColumn.ColumnName, False)
                Me(objCol) = myValue
            End Get
            Set(ByVal Value As Long)
                Dim objCol As DataColumn = dtIMP_072.SpesePiuEsDimColumn
                Dim myValue As Object = Me(objCol)
                Me.SetField(myValue, Value, dtIMP_072.SpesePiuEsDimColumn.ColumnName)
                Me(objCol) = myValue
            End Set
        End Property
        ''' <summary>
        ''' Flag-taking read of SpesePiuEsDim.
        ''' </summary>
        Overloads Function get_SpesePiuEsDim(ByVal bolNegative As Boolean) As Long
            Dim objCol As DataColumn = dtIMP_072.SpesePiuEsDimColumn
            Dim myValue As Object = Me(objCol)
            get_SpesePiuEsDim = Me.GetFieldlong(myValue, dtIMP_072.SpesePiuEsDimColumn.ColumnName, bolNegative)
            Me(objCol) = myValue
        End Function
        ''' <summary>
        ''' AltreSpeseDim column.
        ''' </summary>
        Public Property AltreSpeseDim() As Long
            Get
                Dim objCol As DataColumn = dtIMP_072.AltreSpeseDimColumn
                Dim myValue As Object = Me(objCol)
                AltreSpeseDim = Me.GetFieldlong(myValue, dtIMP_072.AltreSpeseDimColumn.ColumnName, False)
                Me(objCol) = myValue
            End Get
            Set(ByVal Value As Long)
                Dim objCol As DataColumn = dtIMP_072.AltreSpeseDimColumn
                Dim myValue As Object = Me(objCol)
                Me.SetField(myValue, Value, dtIMP_072.AltreSpeseDimColumn.ColumnName)
                Me(objCol) = myValue
            End Set
        End Property
        ''' <summary>
        ''' Flag-taking read of AltreSpeseDim.
        ''' </summary>
        Overloads Function get_AltreSpeseDim(ByVal bolNegative As Boolean) As Long
            Dim objCol As DataColumn = dtIMP_072.AltreSpeseDimColumn
            Dim myValue As Object = Me(objCol)
            get_AltreSpeseDim = Me.GetFieldlong(myValue, dtIMP_072.AltreSpeseDimColumn.ColumnName, bolNegative)
            Me(objCol) = myValue
        End Function
        ''' <summary>
        ''' SpRapprDedC1 column.
        ''' </summary>
        Public Property SpRapprDedC1() As Long
            Get
                Dim objCol As DataColumn = dtIMP_072.SpRapprDedC1Column
                Dim myValue As Object = Me(objCol)
                SpRapprDedC1 = Me.GetFieldlong(myValue, dtIMP_072.SpRapprDedC1Column.ColumnName, False)
                Me(objCol) = myValue
            End Get
            Set(ByVal Value As Long)
                Dim objCol As DataColumn = dtIMP_072.SpRapprDedC1Column
                Dim myValue As Object = Me(objCol)
                Me.SetField(myValue, Value, dtIMP_072.SpRapprDedC1Column.ColumnName)
                Me(objCol) = myValue
            End Set
        End Property
        ''' <summary>
        ''' Flag-taking read of SpRapprDedC1.
        ''' </summary>
        Overloads Function get_SpRapprDedC1(ByVal bolNegative As Boolean) As Long
            Dim objCol As DataColumn = dtIMP_072.SpRapprDedC1Column
            Dim myValue As Object = Me(objCol)
            get_SpRapprDedC1 = Me.GetFieldlong(myValue, dtIMP_072.SpRapprDedC1Column.ColumnName, bolNegative)
            Me(objCol) = myValue
        End Function
        ''' <summary>
        ''' SpRapprDedC2 column.
        ''' </summary>
        Public Property SpRapprDedC2() As Long
            Get
                Dim objCol As DataColumn = dtIMP_072.SpRapprDedC2Column
                Dim myValue As Object = Me(objCol)
                SpRapprDedC2 = Me.GetFieldlong(myValue, dtIMP_072.SpRapprDedC2Column.ColumnName, False)
                Me(objCol) = myValue
            End Get
            Set(ByVal Value As Long)
                Dim objCol As DataColumn = dtIMP_072.SpRapprDedC2Column
                Dim myValue As Object = Me(objCol)
                Me.SetField(myValue, Value, dtIMP_072.SpRapprDedC2Column.ColumnName)
                Me(objCol) = myValue
            End Set
        End Property
        ''' <summary>
        ''' Flag-taking read of SpRapprDedC2.
        ''' </summary>
        Overloads Function get_SpRapprDedC2(ByVal bolNegative As Boolean) As Long
            Dim objCol As DataColumn = dtIMP_072.SpRapprDedC2Column
            Dim myValue As Object = Me(objCol)
            get_SpRapprDedC2 = Me.GetFieldlong(myValue, dtIMP_072.SpRapprDedC2Column.ColumnName, bolNegative)
            Me(objCol) = myValue
        End Function
        ''' <summary>
        ''' SpRapprDedC4 column.
        ''' </summary>
        Public Property SpRapprDedC4() As Long
            Get
                Dim objCol As DataColumn = dtIMP_072.SpRapprDedC4Column
                Dim myValue As Object = Me(objCol)
                SpRapprDedC4 = Me.GetFieldlong(myValue, dtIMP_072.SpRapprDedC4Column.ColumnName, False)
                Me(objCol) = myValue
            End Get
            Set(ByVal Value As Long)
                Dim objCol As DataColumn = dtIMP_072.SpRapprDedC4Column
                Dim myValue As Object = Me(objCol)
                Me.SetField(myValue, Value, dtIMP_072.SpRapprDedC4Column.ColumnName)
                Me(objCol) = myValue
            End Set
        End Property
        ''' <summary>
        ''' Flag-taking read of SpRapprDedC4.
        ''' </summary>
        Overloads Function get_SpRapprDedC4(ByVal bolNegative As Boolean) As Long
            Dim objCol As DataColumn = dtIMP_072.SpRapprDedC4Column
            Dim myValue As Object = Me(objCol)
            get_SpRapprDedC4 = Me.GetFieldlong(myValue, dtIMP_072.SpRapprDedC4Column.ColumnName, bolNegative)
            Me(objCol) = myValue
        End Function
        ''' <summary>
        ''' ProvNoCompAltro column.
        ''' </summary>
        Public Property ProvNoCompAltro() As Long
            Get
                Dim objCol As DataColumn = dtIMP_072.ProvNoCompAltroColumn
                Dim myValue As Object = Me(objCol)
                ProvNoCompAltro = Me.GetFieldlong(myValue, dtIMP_072.ProvNoCompAltroColumn.ColumnName, False)
                Me(objCol) = myValue
            End Get
            Set(ByVal Value As Long)
                Dim objCol As DataColumn = dtIMP_072.ProvNoCompAltroColumn
                Dim myValue As Object = Me(objCol)
                Me.SetField(myValue, Value, dtIMP_072.ProvNoCompAltroColumn.ColumnName)
                Me(objCol) = myValue
            End Set
        End Property
        ''' <summary>
        ''' Flag-taking read of ProvNoCompAltro.
        ''' </summary>
        Overloads Function get_ProvNoCompAltro(ByVal bolNegative As Boolean) As Long
            Dim objCol As DataColumn = dtIMP_072.ProvNoCompAltroColumn
            Dim myValue As Object = Me(objCol)
            get_ProvNoCompAltro = Me.GetFieldlong(myValue, dtIMP_072.ProvNoCompAltroColumn.ColumnName, bolNegative)
            Me(objCol) = myValue
        End Function
        ''' <summary>
        ''' ProvNoCompDaRQ column. Bridator getter also passes False and writes the cell back.
        ''' </summary>
        Public Property ProvNoCompDaRQ() As Long
            Get
                Dim objCol As DataColumn = dtIMP_072.ProvNoCompDaRQColumn
                Dim myValue As Object = Me(objCol)
                ProvNoCompDaRQ = Me.GetFieldlong(myValue, dtIMP_072.ProvNoCompDaRQColumn.ColumnName, False)
                Me(objCol) = myValue
            End Get
            Set(ByVal Value As Long)
                Dim objCol As DataColumn = dtIMP_072.ProvNoCompDaRQColumn
                Dim myValue As Object = Me(objCol)
                Me.SetField(myValue, Value, dtIMP_072.ProvNoCompDaRQColumn.ColumnName)
                Me(objCol) = myValue
            End Set
        End Property
    End Class

End Class
