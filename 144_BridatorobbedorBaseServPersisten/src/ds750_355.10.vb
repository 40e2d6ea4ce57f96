Partial Public Class ds750_355
    Inherits Bridator.Framework.Base.Serv_DefBase.DataSetBase

    Partial Public Class _750_355Row
        Inherits Bridator.Framework.Base.Serv_DefBase.DataRowBase

        ''' <summary>
        ''' Amounts in this row are typed as Long, so they hold whole numbers only.
        ''' </summary>
        Public Property F50_EsenteImpSocC3 As Long
            Get
                ' Reads the value with negative handling turned off. Use the overload that takes
                ' bolNegative to choose the handling.
                Return GetFieldlong(Me.Item(Me.dt750_355.F50_EsenteImpSocC3Column), Me.dt750_355.F50_EsenteImpSocC3Column.ColumnName, False)
            End Get
            Set(value As Long)
                ' Hands SetField the current cell value, the new value and the column name, so it
                ' receives both the old and the new value on every write.
                Me.SetField(Me.Item(Me.dt750_355.F50_EsenteImpSocC3Column), value, Me.dt750_355.F50_EsenteImpSocC3Column.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' This is a read-only overload of the property above. VB lets the two share a name because
        ''' their parameters differ. It passes the caller's flag for negative handling, while the
        ''' plain getter always passes False. Writes go only through the plain property.
        ''' </summary>
        Public ReadOnly Property F50_EsenteImpSocC3(bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me.Item(Me.dt750_355.F50_EsenteImpSocC3Column), Me.dt750_355.F50_EsenteImpSocC3Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property F50_EsenteNaviInt As Long
            Get
                Return GetFieldlong(Me.Item(Me.dt750_355.F50_EsenteNaviIntColumn), Me.dt750_355.F50_EsenteNaviIntColumn.ColumnName, False)
            End Get
            Set(value As Long)
                Me.SetField(Me.Item(Me.dt750_355.F50_EsenteNaviIntColumn), value, Me.dt750_355.F50_EsenteNaviIntColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property F50_EsenteNaviInt(bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me.Item(Me.dt750_355.F50_EsenteNaviIntColumn), Me.dt750_355.F50_EsenteNaviIntColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property F50_EsNaviIntPlus As Long
            Get
                Return GetFieldlong(Me.Item(Me.dt750_355.F50_EsNaviIntPlusColumn), Me.dt750_355.F50_EsNaviIntPlusColumn.ColumnName, False)
            End Get
            Set(value As Long)
                Me.SetField(Me.Item(Me.dt750_355.F50_EsNaviIntPlusColumn), value, Me.dt750_355.F50_EsNaviIntPlusColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property F50_EsNaviIntPlus(bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me.Item(Me.dt750_355.F50_EsNaviIntPlusColumn), Me.dt750_355.F50_EsNaviIntPlusColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property F50_EsNaviPescaC5 As Long
            Get
                Return GetFieldlong(Me.Item(Me.dt750_355.F50_EsNaviPescaC5Column), Me.dt750_355.F50_EsNaviPescaC5Column.ColumnName, False)
            End Get
            Set(value As Long)
                Me.SetField(Me.Item(Me.dt750_355.F50_EsNaviPescaC5Column), value, Me.dt750_355.F50_EsNaviPescaC5Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property F50_EsNaviPescaC5(bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me.Item(Me.dt750_355.F50_EsNaviPescaC5Column), Me.dt750_355.F50_EsNaviPescaC5Column.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' The total is read from and written to bridator own column. Nothing in this row adds up the
        ''' exempt amounts, so setting the individual amounts does not change it.
        ''' </summary>
        Public Property F50_ReddEsenteTOT As Long
            Get
                Return GetFieldlong(Me.Item(Me.dt750_355.F50_ReddEsenteTOTColumn), Me.dt750_355.F50_ReddEsenteTOTColumn.ColumnName, False)
            End Get
            Set(value As Long)
                Me.SetField(Me.Item(Me.dt750_355.F50_ReddEsenteTOTColumn), value, Me.dt750_355.F50_ReddEsenteTOTColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property F50_ReddEsenteTOT(bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me.Item(Me.dt750_355.F50_ReddEsenteTOTColumn), Me.dt750_355.F50_ReddEsenteTOTColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property F53_RimanenzaSC_SP As Long
            Get
                Return GetFieldlong(Me.Item(Me.dt750_355.F53_RimanenzaSC_SPColumn), Me.dt750_355.F53_RimanenzaSC_SPColumn.ColumnName, False)
            End Get
            Set(value As Long)
                Me.SetField(Me.Item(Me.dt750_355.F53_RimanenzaSC_SPColumn), value, Me.dt750_355.F53_RimanenzaSC_SPColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property F53_RimanenzaSC_SP(bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me.Item(Me.dt750_355.F53_RimanenzaSC_SPColumn), Me.dt750_355.F53_RimanenzaSC_SPColumn.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' Like the exempt total, this total is stored as given. Setting other columns in this row
        ''' does not update it.
        ''' </summary>
        Public Property F53_CompNegTOT As Long
            Get
                Return GetFieldlong(Me.Item(Me.dt750_355.F53_CompNegTOTColumn), Me.dt750_355.F53_CompNegTOTColumn.ColumnName, False)
            End Get
            Set(value As Long)
                Me.SetField(Me.Item(Me.dt750_355.F53_CompNegTOTColumn), value, Me.dt750_355.F53_CompNegTOTColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property F53_CompNegTOT(bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me.Item(Me.dt750_355.F53_CompNegTOTColumn), Me.dt750_355.F53_CompNegTOTColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property F54_RimanOp_SP_ENC As Long
            Get
                Return GetFieldlong(Me.Item(Me.dt750_355.F54_RimanOp_SP_ENCColumn), Me.dt750_355.F54_RimanOp_SP_ENCColumn.ColumnName, False)
            End Get
            Set(value As Long)
                Me.SetField(Me.Item(Me.dt750_355.F54_RimanOp_SP_ENCColumn), value, Me.dt750_355.F54_RimanOp_SP_ENCColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property F54_RimanOp_SP_ENC(bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me.Item(Me.dt750_355.F54_RimanOp_SP_ENCColumn), Me.dt750_355.F54_RimanOp_SP_ENCColumn.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' Code columns are read as strings through GetFieldString, which takes no negative flag.
        ''' That is why they have no overload with bolNegative.
        ''' </summary>
        Public Property F55_VarDimCod01 As String
            Get
                Return GetFieldString(Me.Item(Me.dt750_355.F55_VarDimCod01Column), Me.dt750_355.F55_VarDimCod01Column.ColumnName)
            End Get
            Set(value As String)
                Me.SetField(Me.Item(Me.dt750_355.F55_VarDimCod01Column), value, Me.dt750_355.F55_VarDimCod01Column.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' Each value column pairs with the code column that has the same suffix. Bridator overload with
        ''' bolNegative follows the same pattern as the amounts above.
        ''' </summary>
        Public Property F55_VarDimVal01 As Long
            Get
                Return GetFieldlong(Me.Item(Me.dt750_355.F55_VarDimVal01Column), Me.dt750_355.F55_VarDimVal01Column.ColumnName, False)
            End Get
            Set(value As Long)
                Me.SetField(Me.Item(Me.dt750_355.F55_VarDimVal01Column), value, Me.dt750_355.F55_VarDimVal01Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property F55_VarDimVal01(bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me.Item(Me.dt750_355.F55_VarDimVal01Column), Me.dt750_355.F55_VarDimVal01Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property F55_VarDimCod02 As String
            Get
                Return GetFieldString(Me.Item(Me.dt750_355.F55_VarDimCod02Column), Me.dt750_355.F55_VarDimCod02Column.ColumnName)
            End Get
            Set(value As String)
                Me.SetField(Me.Item(Me.dt750_355.F55_VarDimCod02Column), value, Me.dt750_355.F55_VarDimCod02Column.ColumnName)
            End Set
        End Property

        Public Property F55_VarDimVal02 As Long
            Get
                Return GetFieldlong(Me.Item(Me.dt750_355.F55_VarDimVal02Column), Me.dt750_355.F55_VarDimVal02Column.ColumnName, False)
            End Get
            Set(value As Long)
                Me.SetField(Me.Item(Me.dt750_355.F55_VarDimVal02Column), value, Me.dt750_355.F55_VarDimVal02Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property F55_VarDimVal02(bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me.Item(Me.dt750_355.F55_VarDimVal02Column), Me.dt750_355.F55_VarDimVal02Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property F55_VarDimCod03 As String
            Get
                Return GetFieldString(Me.Item(Me.dt750_355.F55_VarDimCod03Column), Me.dt750_355.F55_VarDimCod03Column.ColumnName)
            End Get
            Set(value As String)
                Me.SetField(Me.Item(Me.dt750_355.F55_VarDimCod03Column), value, Me.dt750_355.F55_VarDimCod03Column.ColumnName)
            End Set
        End Property

        Public Property F55_VarDimVal03 As Long
            Get
                Return GetFieldlong(Me.Item(Me.dt750_355.F55_VarDimVal03Column), Me.dt750_355.F55_VarDimVal03Column.ColumnName, False)
            End Get
            Set(value As Long)
                Me.SetField(Me.Item(Me.dt750_355.F55_VarDimVal03Column), value, Me.dt750_355.F55_VarDimVal03Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property F55_VarDimVal03(bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me.Item(Me.dt750_355.F55_VarDimVal03Column), Me.dt750_355.F55_VarDimVal03Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property F55_VarDimCod04 As String
            Get
                Return GetFieldString(Me.Item(Me.dt750_355.F55_VarDimCod04Column), Me.dt750_355.F55_VarDimCod04Column.ColumnName)
            End Get
            Set(value As String)
                Me.SetField(Me.Item(Me.dt750_355.F55_VarDimCod04Column), value, Me.dt750_355.F55_VarDimCod04Column.ColumnName)
            End Set
        End Property

        Public Property F55_VarDimVal04 As Long
            Get
                Return GetFieldlong(Me.Item(Me.dt750_355.F55_VarDimVal04Column), Me.dt750_355.F55_VarDimVal04Column.ColumnName, False)
            End Get
            Set(value As Long)
                Me.SetField(Me.Item(Me.dt750_355.F55_VarDimVal04Column), value, Me.dt750_355.F55_VarDimVal04Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property F55_VarDimVal04(bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me.Item(Me.dt750_355.F55_VarDimVal04Column), Me.dt750_355.F55_VarDimVal04Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property F55_VarDimCod05 As String
            Get
                Return GetFieldString(Me.Item(Me.dt750_355.F55_VarDimCod05Column), Me.dt750_355.F55_VarDimCod05Column.ColumnName)
            End Get
            Set(value As String)
                Me.SetField(Me.Item(Me.dt750_355.F55_VarDimCod05Column), value, Me.dt750_355.F55_VarDimCod05Column.ColumnName)
            End Set
        End Property

        Public Property F55_VarDimVal05 As Long
            Get
                Return GetFieldlong(Me.Item(Me.dt750_355.F55_VarDimVal05Column), Me.dt750_355.F55_VarDimVal05Column.ColumnName, False)
            End Get
            Set(value As Long)
                Me.SetField(Me.Item(Me.dt750_355.F55_VarDimVal05Column), value, Me.dt750_355.F55_VarDimVal05Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property F55_VarDimVal05(bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me.Item(Me.dt750_355.F55_VarDimVal05Column), Me.dt750_355.F55_VarDimVal05Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property F55_VarDimCod06 As String
            Get
                Return GetFieldString(Me.Item(Me.dt750_355.F55_VarDimCod06Column), Me.dt750_355.F55_VarDimCod06Column.ColumnName)
            End Get
            Set(value As String)
                Me.SetField(Me.Item(Me.dt750_355.F55_VarDimCod06Column), value, Me.dt750_355.F55_VarDimCod06Column.ColumnName)
            End Set
        End Property

        Public Property F55_VarDimVal06 As Long
            Get
                Return GetFieldlong(Me.Item(Me.dt750_355.F55_VarDimVal06Column), Me.dt750_355.F55_VarDimVal06Column.ColumnName, False)
            End Get
            Set(value As Long)
                Me.SetField(Me.Item(Me.dt750_355.F55_VarDimVal06Column), value, Me.dt750_355.F55_VarDimVal06Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property F55_VarDimVal06(bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me.Item(Me.dt750_355.F55_VarDimVal06Column), Me.dt750_355.F55_VarDimVal06Column.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' The code and value suffixes in this row are not contiguous. Code that walks them by
        ''' number must use the suffixes exactly as declared here.
        ''' </summary>
        Public Property F55_VarDimCod08 As String
            Get
                Return GetFieldString(Me.Item(Me.dt750_355.F55_VarDimCod08Column), Me.dt750_355.F55_VarDimCod08Column.ColumnName)
            End Get
            Set(value As String)
                Me.SetField(Me.Item(Me.dt750_355.F55_VarDimCod08Column), value, Me.dt750_355.F55_VarDimCod08Column.ColumnName)
            End Set
        End Property

        Public Property F55_VarDimVal08 As Long
            Get
                Return GetFieldlong(Me.Item(Me.dt750_355.F55_VarDimVal08Column), Me.dt750_355.F55_VarDimVal08Column.ColumnName, False)
            End Get
            Set(value As Long)
                Me.SetField(Me.Item(Me.dt750_355.F55_VarDimVal08Column), value, Me.dt750_355.F55_VarDimVal08Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property F55_VarDimVal08(bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me.Item(Me.dt750_355.F55_VarDimVal08Column), Me.dt750_355.F55_VarDimVal08Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property F55_VarDimCod09 As String
            Get
                Return GetFieldString(Me.Item(Me.dt750_355.F55_VarDimCod09Column), Me.dt750_355.F55_VarDimCod09Column.ColumnName)
            End Get
            Set(value As String)
                Me.SetField(Me.Item(Me.dt750_355.F55_VarDimCod09Column), value, Me.dt750_355.F55_VarDimCod09Column.ColumnName)
            End Set
        End Property

        Public Property F55_VarDimVal09 As Long
            Get
                Return GetFieldlong(Me.Item(Me.dt750_355.F55_VarDimVal09Column), Me.dt750_355.F55_VarDimVal09Column.ColumnName, False)
            End Get
            Set(value As Long)
                Me.SetField(Me.Item(Me.dt750_355.F55_VarDimVal09Column), value, Me.dt750_355.F55_VarDimVal09Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property F55_VarDimVal09(bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me.Item(Me.dt750_355.F55_VarDimVal09Column), Me.dt750_355.F55_VarDimVal09Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property F55_VarDimCod12 As String
            Get
                Return GetFieldString(Me.Item(Me.dt750_355.F55_VarDimCod12Column), Me.dt750_355.F55_VarDimCod12Column.ColumnName)
            End Get
            Set(value As String)
                Me.SetField(Me.Item(Me.dt750_355.F55_VarDimCod12Column), value, Me.dt750_355.F55_VarDimCod12Column.ColumnName)
            End Set
        End Property

    End Class

End Class
