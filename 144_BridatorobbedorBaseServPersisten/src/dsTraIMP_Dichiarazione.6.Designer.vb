Option Strict Off
Option Explicit On

Imports System

Partial Public Class dsTraIMP_Dichiarazione
    Inherits Bridator.Framework.Base.Serv_DefBase.DataSetBase

    Partial Public Class _IMP_016Row
        Inherits Bridator.Framework.Base.Serv_DefBase.DataRowBase


        Public ReadOnly Property H_IresT_CrePre(ByVal bolNegative As Boolean) As Decimal
            Get
                Dim objValue As Object = Me(Me.dtIMP_016.H_IresT_CrePreColumn)
                Dim decReturn As Decimal = GetFieldDec(objValue, Me.dtIMP_016.H_IresT_CrePreColumn.ColumnName, bolNegative)
                Me(Me.dtIMP_016.H_IresT_CrePreColumn) = objValue

                Return decReturn
            End Get
        End Property

        Public Property H_IresT_River As Decimal
            Get
                Dim objValue As Object = Me(Me.dtIMP_016.H_IresT_RiverColumn)
                Dim decReturn As Decimal = GetFieldDec(objValue, Me.dtIMP_016.H_IresT_RiverColumn.ColumnName, False)
                Me(Me.dtIMP_016.H_IresT_RiverColumn) = objValue

                Return decReturn
            End Get

            Set(ByVal Value As Decimal)
                Dim objValue As Object = Me(Me.dtIMP_016.H_IresT_RiverColumn)
                SetField(objValue, Value, Me.dtIMP_016.H_IresT_RiverColumn.ColumnName)
                Me(Me.dtIMP_016.H_IresT_RiverColumn) = objValue
            End Set
        End Property

        Public ReadOnly Property H_IresT_River(ByVal bolNegative As Boolean) As Decimal
            Get
                Dim objValue As Object = Me(Me.dtIMP_016.H_IresT_RiverColumn)
                Dim decReturn As Decimal = GetFieldDec(objValue, Me.dtIMP_016.H_IresT_RiverColumn.ColumnName, bolNegative)
                Me(Me.dtIMP_016.H_IresT_RiverColumn) = objValue

                Return decReturn
            End Get
        End Property

        Public Property H_IresT_EccRiv As Decimal
            Get
                Dim objValue As Object = Me(Me.dtIMP_016.H_IresT_EccRivColumn)
                Dim decReturn As Decimal = GetFieldDec(objValue, Me.dtIMP_016.H_IresT_EccRivColumn.ColumnName, False)
                Me(Me.dtIMP_016.H_IresT_EccRivColumn) = objValue

                Return decReturn
            End Get

            Set(ByVal Value As Decimal)
                Dim objValue As Object = Me(Me.dtIMP_016.H_IresT_EccRivColumn)
                SetField(objValue, Value, Me.dtIMP_016.H_IresT_EccRivColumn.ColumnName)
                Me(Me.dtIMP_016.H_IresT_EccRivColumn) = objValue
            End Set
        End Property

        Public ReadOnly Property H_IresT_EccRiv(ByVal bolNegative As Boolean) As Decimal
            Get
                Dim objValue As Object = Me(Me.dtIMP_016.H_IresT_EccRivColumn)
                Dim decReturn As Decimal = GetFieldDec(objValue, Me.dtIMP_016.H_IresT_EccRivColumn.ColumnName, bolNegative)
                Me(Me.dtIMP_016.H_IresT_EccRivColumn) = objValue

                Return decReturn
            End Get
        End Property

        Public Property H_IresT_CreCorr As Decimal
            Get
                Dim objValue As Object = Me(Me.dtIMP_016.H_IresT_CreCorrColumn)
                Dim decReturn As Decimal = GetFieldDec(objValue, Me.dtIMP_016.H_IresT_CreCorrColumn.ColumnName, False)
                Me(Me.dtIMP_016.H_IresT_CreCorrColumn) = objValue

                Return decReturn
            End Get

            Set(ByVal Value As Decimal)
                Dim objValue As Object = Me(Me.dtIMP_016.H_IresT_CreCorrColumn)
                SetField(objValue, Value, Me.dtIMP_016.H_IresT_CreCorrColumn.ColumnName)
                Me(Me.dtIMP_016.H_IresT_CreCorrColumn) = objValue
            End Set
        End Property

        Public ReadOnly Property H_IresT_CreCorr(ByVal bolNegative As Boolean) As Decimal
            Get
                Dim objValue As Object = Me(Me.dtIMP_016.H_IresT_CreCorrColumn)
                Dim decReturn As Decimal = GetFieldDec(objValue, Me.dtIMP_016.H_IresT_CreCorrColumn.ColumnName, bolNegative)
                Me(Me.dtIMP_016.H_IresT_CreCorrColumn) = objValue

                Return decReturn
            End Get
        End Property

        Public Property H_IresT_EccCre As Decimal
            Get
                Dim objValue As Object = Me(Me.dtIMP_016.H_IresT_EccCreColumn)
                Dim decReturn As Decimal = GetFieldDec(objValue, Me.dtIMP_016.H_IresT_EccCreColumn.ColumnName, False)
                Me(Me.dtIMP_016.H_IresT_EccCreColumn) = objValue

                Return decReturn
            End Get

            Set(ByVal Value As Decimal)
                Dim objValue As Object = Me(Me.dtIMP_016.H_IresT_EccCreColumn)
                SetField(objValue, Value, Me.dtIMP_016.H_IresT_EccCreColumn.ColumnName)
                Me(Me.dtIMP_016.H_IresT_EccCreColumn) = objValue
            End Set
        End Property

        Public ReadOnly Property H_IresT_EccCre(ByVal bolNegative As Boolean) As Decimal
            Get
                Dim objValue As Object = Me(Me.dtIMP_016.H_IresT_EccCreColumn)
                Dim decReturn As Decimal = GetFieldDec(objValue, Me.dtIMP_016.H_IresT_EccCreColumn.ColumnName, bolNegative)
                Me(Me.dtIMP_016.H_IresT_EccCreColumn) = objValue

                Return decReturn
            End Get
        End Property

        Public Property H_Irap0_CrePre As Decimal
            Get
                Dim objValue As Object = Me(Me.dtIMP_016.H_Irap0_CrePreColumn)
                Dim decReturn As Decimal = GetFieldDec(objValue, Me.dtIMP_016.H_Irap0_CrePreColumn.ColumnName, False)
                Me(Me.dtIMP_016.H_Irap0_CrePreColumn) = objValue

                Return decReturn
            End Get

            Set(ByVal Value As Decimal)
                Dim objValue As Object = Me(Me.dtIMP_016.H_Irap0_CrePreColumn)
                SetField(objValue, Value, Me.dtIMP_016.H_Irap0_CrePreColumn.ColumnName)
                Me(Me.dtIMP_016.H_Irap0_CrePreColumn) = objValue
            End Set
        End Property

        Public ReadOnly Property H_Irap0_CrePre(ByVal bolNegative As Boolean) As Decimal
            Get
                Dim objValue As Object = Me(Me.dtIMP_016.H_Irap0_CrePreColumn)
                Dim decReturn As Decimal = GetFieldDec(objValue, Me.dtIMP_016.H_Irap0_CrePreColumn.ColumnName, bolNegative)
                Me(Me.dtIMP_016.H_Irap0_CrePreColumn) = objValue

                Return decReturn
            End Get
        End Property

        Public Property H_Irap0_River As Decimal
            Get
                Dim objValue As Object = Me(Me.dtIMP_016.H_Irap0_RiverColumn)
                Dim decReturn As Decimal = GetFieldDec(objValue, Me.dtIMP_016.H_Irap0_RiverColumn.ColumnName, False)
                Me(Me.dtIMP_016.H_Irap0_RiverColumn) = objValue

                Return decReturn
            End Get

            Set(ByVal Value As Decimal)
                Dim objValue As Object = Me(Me.dtIMP_016.H_Irap0_RiverColumn)
                SetField(objValue, Value, Me.dtIMP_016.H_Irap0_RiverColumn.ColumnName)
                Me(Me.dtIMP_016.H_Irap0_RiverColumn) = objValue
            End Set
        End Property

        Public ReadOnly Property H_Irap0_River(ByVal bolNegative As Boolean) As Decimal
            Get
                Dim objValue As Object = Me(Me.dtIMP_016.H_Irap0_RiverColumn)
                Dim decReturn As Decimal = GetFieldDec(objValue, Me.dtIMP_016.H_Irap0_RiverColumn.ColumnName, bolNegative)
                Me(Me.dtIMP_016.H_Irap0_RiverColumn) = objValue

                Return decReturn
            End Get
        End Property

        Public Property H_Irap0_EccRiv As Decimal
            Get
                Dim objValue As Object = Me(Me.dtIMP_016.H_Irap0_EccRivColumn)
                Dim decReturn As Decimal = GetFieldDec(objValue, Me.dtIMP_016.H_Irap0_EccRivColumn.ColumnName, False)
                Me(Me.dtIMP_016.H_Irap0_EccRivColumn) = objValue

                Return decReturn
            End Get

            Set(ByVal Value As Decimal)
                Dim objValue As Object = Me(Me.dtIMP_016.H_Irap0_EccRivColumn)
                SetField(objValue, Value, Me.dtIMP_016.H_Irap0_EccRivColumn.ColumnName)
                Me(Me.dtIMP_016.H_Irap0_EccRivColumn) = objValue
            End Set
        End Property

        Public ReadOnly Property H_Irap0_EccRiv(ByVal bolNegative As Boolean) As Decimal
            Get
                Dim objValue As Object = Me(Me.dtIMP_016.H_Irap0_EccRivColumn)
                Dim decReturn As Decimal = GetFieldDec(objValue, Me.dtIMP_016.H_Irap0_EccRivColumn.ColumnName, bolNegative)
                Me(Me.dtIMP_016.H_Irap0_EccRivColumn) = objValue

                Return decReturn
            End Get
        End Property

        Public Property H_Irap0_CreCorr As Decimal
            Get
                Dim objValue As Object = Me(Me.dtIMP_016.H_Irap0_CreCorrColumn)
                Dim decReturn As Decimal = GetFieldDec(objValue, Me.dtIMP_016.H_Irap0_CreCorrColumn.ColumnName, False)
                Me(Me.dtIMP_016.H_Irap0_CreCorrColumn) = objValue

                Return decReturn
            End Get

            Set(ByVal Value As Decimal)
                Dim objValue As Object = Me(Me.dtIMP_016.H_Irap0_CreCorrColumn)
                SetField(objValue, Value, Me.dtIMP_016.H_Irap0_CreCorrColumn.ColumnName)
                Me(Me.dtIMP_016.H_Irap0_CreCorrColumn) = objValue
            End Set
        End Property

        Public ReadOnly Property H_Irap0_CreCorr(ByVal bolNegative As Boolean) As Decimal
            Get
                Dim objValue As Object = Me(Me.dtIMP_016.H_Irap0_CreCorrColumn)
                Dim decReturn As Decimal = GetFieldDec(objValue, Me.dtIMP_016.H_Irap0_CreCorrColumn.ColumnName, bolNegative)
                Me(Me.dtIMP_016.H_Irap0_CreCorrColumn) = objValue

                Return decReturn
            End Get
        End Property

        Public Property H_Irap0_EccCre As Decimal
            Get
                Dim objValue As Object = Me(Me.dtIMP_016.H_Irap0_EccCreColumn)
                Dim decReturn As Decimal = GetFieldDec(objValue, Me.dtIMP_016.H_Irap0_EccCreColumn.ColumnName, False)
                Me(Me.dtIMP_016.H_Irap0_EccCreColumn) = objValue

                Return decReturn
            End Get

            Set(ByVal Value As Decimal)
                Dim objValue As Object = Me(Me.dtIMP_016.H_Irap0_EccCreColumn)
                SetField(objValue, Value, Me.dtIMP_016.H_Irap0_EccCreColumn.ColumnName)
                Me(Me.dtIMP_016.H_Irap0_EccCreColumn) = objValue
            End Set
        End Property

        Public ReadOnly Property H_Irap0_EccCre(ByVal bolNegative As Boolean) As Decimal
            Get
                Dim objValue As Object = Me(Me.dtIMP_016.H_Irap0_EccCreColumn)
                Dim decReturn As Decimal = GetFieldDec(objValue, Me.dtIMP_016.H_Irap0_EccCreColumn.ColumnName, bolNegative)
                Me(Me.dtIMP_016.H_Irap0_EccCreColumn) = objValue

                Return decReturn
            End Get
        End Property

        Public Property H_Irap1_CrePre As Decimal
            Get
                Dim objValue As Object = Me(Me.dtIMP_016.H_Irap1_CrePreColumn)
                Dim decReturn As Decimal = GetFieldDec(objValue, Me.dtIMP_016.H_Irap1_CrePreColumn.ColumnName, False)
                Me(Me.dtIMP_016.H_Irap1_CrePreColumn) = objValue

                Return decReturn
            End Get

            Set(ByVal Value As Decimal)
                Dim objValue As Object = Me(Me.dtIMP_016.H_Irap1_CrePreColumn)
                SetField(objValue, Value, Me.dtIMP_016.H_Irap1_CrePreColumn.ColumnName)
                Me(Me.dtIMP_016.H_Irap1_CrePreColumn) = objValue
            End Set
        End Property

        Public ReadOnly Property H_Irap1_CrePre(ByVal bolNegative As Boolean) As Decimal
            Get
                Dim objValue As Object = Me(Me.dtIMP_016.H_Irap1_CrePreColumn)
                Dim decReturn As Decimal = GetFieldDec(objValue, Me.dtIMP_016.H_Irap1_CrePreColumn.ColumnName, bolNegative)
                Me(Me.dtIMP_016.H_Irap1_CrePreColumn) = objValue

                Return decReturn
            End Get
        End Property

        Public Property H_Irap1_River As Decimal
            Get
                Dim objValue As Object = Me(Me.dtIMP_016.H_Irap1_RiverColumn)
                Dim decReturn As Decimal = GetFieldDec(objValue, Me.dtIMP_016.H_Irap1_RiverColumn.ColumnName, False)
                Me(Me.dtIMP_016.H_Irap1_RiverColumn) = objValue

                Return decReturn
            End Get

            Set(ByVal Value As Decimal)
                Dim objValue As Object = Me(Me.dtIMP_016.H_Irap1_RiverColumn)
                SetField(objValue, Value, Me.dtIMP_016.H_Irap1_RiverColumn.ColumnName)
                Me(Me.dtIMP_016.H_Irap1_RiverColumn) = objValue
            End Set
        End Property

        Public ReadOnly Property H_Irap1_River(ByVal bolNegative As Boolean) As Decimal
            Get
                Dim objValue As Object = Me(Me.dtIMP_016.H_Irap1_RiverColumn)
                Dim decReturn As Decimal = GetFieldDec(objValue, Me.dtIMP_016.H_Irap1_RiverColumn.ColumnName, bolNegative)
                Me(Me.dtIMP_016.H_Irap1_RiverColumn) = objValue

                Return decReturn
            End Get
        End Property

        Public Property H_Irap1_EccRiv As Decimal
            Get
                Dim objValue As Object = Me(Me.dtIMP_016.H_Irap1_EccRivColumn)
                Dim decReturn As Decimal = GetFieldDec(objValue, Me.dtIMP_016.H_Irap1_EccRivColumn.ColumnName, False)
                Me(Me.dtIMP_016.H_Irap1_EccRivColumn) = objValue

                Return decReturn
            End Get

            Set(ByVal Value As Decimal)
                Dim objValue As Object = Me(Me.dtIMP_016.H_Irap1_EccRivColumn)
                SetField(objValue, Value, Me.dtIMP_016.H_Irap1_EccRivColumn.ColumnName)
                Me(Me.dtIMP_016.H_Irap1_EccRivColumn) = objValue
            End Set
        End Property

        Public ReadOnly Property H_Irap1_EccRiv(ByVal bolNegative As Boolean) As Decimal
            Get
                Dim objValue As Object = Me(Me.dtIMP_016.H_Irap1_EccRivColumn)
                Dim decReturn As Decimal = GetFieldDec(objValue, Me.dtIMP_016.H_Irap1_EccRivColumn.ColumnName, bolNegative)
                Me(Me.dtIMP_016.H_Irap1_EccRivColumn) = objValue

                Return decReturn
            End Get
        End Property

        Public Property H_Irap1_CreCorr As Decimal
            Get
                Dim objValue As Object = Me(Me.dtIMP_016.H_Irap1_CreCorrColumn)
                Dim decReturn As Decimal = GetFieldDec(objValue, Me.dtIMP_016.H_Irap1_CreCorrColumn.ColumnName, False)
                Me(Me.dtIMP_016.H_Irap1_CreCorrColumn) = objValue

                Return decReturn
            End Get

            Set(ByVal Value As Decimal)
                Dim objValue As Object = Me(Me.dtIMP_016.H_Irap1_CreCorrColumn)
                SetField(objValue, Value, Me.dtIMP_016.H_Irap1_CreCorrColumn.ColumnName)
                Me(Me.dtIMP_016.H_Irap1_CreCorrColumn) = objValue
            End Set
        End Property

        Public ReadOnly Property H_Irap1_CreCorr(ByVal bolNegative As Boolean) As Decimal
            Get
                Dim objValue As Object = Me(Me.dtIMP_016.H_Irap1_CreCorrColumn)
                Dim decReturn As Decimal = GetFieldDec(objValue, Me.dtIMP_016.H_Irap1_CreCorrColumn.ColumnName, bolNegative)
                Me(Me.dtIMP_016.H_Irap1_CreCorrColumn) = objValue

                Return decReturn
            End Get
        End Property

        Public Property H_Irap1_EccCre As Decimal
            Get
                Dim objValue As Object = Me(Me.dtIMP_016.H_Irap1_EccCreColumn)
                Dim decReturn As Decimal = GetFieldDec(objValue, Me.dtIMP_016.H_Irap1_EccCreColumn.ColumnName, False)
                Me(Me.dtIMP_016.H_Irap1_EccCreColumn) = objValue

                Return decReturn
            End Get

            Set(ByVal Value As Decimal)
                Dim objValue As Object = Me(Me.dtIMP_016.H_Irap1_EccCreColumn)
                SetField(objValue, Value, Me.dtIMP_016.H_Irap1_EccCreColumn.ColumnName)
                Me(Me.dtIMP_016.H_Irap1_EccCreColumn) = objValue
            End Set
        End Property

        Public ReadOnly Property H_Irap1_EccCre(ByVal bolNegative As Boolean) As Decimal
            Get
                Dim objValue As Object = Me(Me.dtIMP_016.H_Irap1_EccCreColumn)
                Dim decReturn As Decimal = GetFieldDec(objValue, Me.dtIMP_016.H_Irap1_EccCreColumn.ColumnName, bolNegative)
                Me(Me.dtIMP_016.H_Irap1_EccCreColumn) = objValue

                Return decReturn
            End Get
        End Property

        Public Property H_Irap2_CrePre As Decimal
            Get
                Dim objValue As Object = Me(Me.dtIMP_016.H_Irap2_CrePreColumn)
                Dim decReturn As Decimal = GetFieldDec(objValue, Me.dtIMP_016.H_Irap2_CrePreColumn.ColumnName, False)
                Me(Me.dtIMP_016.H_Irap2_CrePreColumn) = objValue

                Return decReturn
            End Get

            Set(ByVal Value As Decimal)
                Dim objValue As Object = Me(Me.dtIMP_016.H_Irap2_CrePreColumn)
                SetField(objValue, Value, Me.dtIMP_016.H_Irap2_CrePreColumn.ColumnName)
                Me(Me.dtIMP_016.H_Irap2_CrePreColumn) = objValue
            End Set
        End Property

        Public ReadOnly Property H_Irap2_CrePre(ByVal bolNegative As Boolean) As Decimal
            Get
                Dim objValue As Object = Me(Me.dtIMP_016.H_Irap2_CrePreColumn)
                Dim decReturn As Decimal = GetFieldDec(objValue, Me.dtIMP_016.H_Irap2_CrePreColumn.ColumnName, bolNegative)
                Me(Me.dtIMP_016.H_Irap2_CrePreColumn) = objValue

                Return decReturn
            End Get
        End Property

        Public Property H_Irap2_River As Decimal
            Get
                Dim objValue As Object = Me(Me.dtIMP_016.H_Irap2_RiverColumn)
                Dim decReturn As Decimal = GetFieldDec(objValue, Me.dtIMP_016.H_Irap2_RiverColumn.ColumnName, False)
                Me(Me.dtIMP_016.H_Irap2_RiverColumn) = objValue

                Return decReturn
            End Get

            Set(ByVal Value As Decimal)
                Dim objValue As Object = Me(Me.dtIMP_016.H_Irap2_RiverColumn)
                SetField(objValue, Value, Me.dtIMP_016.H_Irap2_RiverColumn.ColumnName)
                Me(Me.dtIMP_016.H_Irap2_RiverColumn) = objValue
            End Set
        End Property

        Public ReadOnly Property H_Irap2_River(ByVal bolNegative As Boolean) As Decimal
            Get
                Dim objValue As Object = Me(Me.dtIMP_016.H_Irap2_RiverColumn)
                Dim decReturn As Decimal = GetFieldDec(objValue, Me.dtIMP_016.H_Irap2_RiverColumn.ColumnName, bolNegative)
                Me(Me.dtIMP_016.H_Irap2_RiverColumn) = objValue

                Return decReturn
            End Get
        End Property

        Public Property H_Irap2_EccRiv As Decimal
            Get
                Dim objValue As Object = Me(Me.dtIMP_016.H_Irap2_EccRivColumn)
                Dim decReturn As Decimal = GetFieldDec(objValue, Me.dtIMP_016.H_Irap2_EccRivColumn.ColumnName, False)
                Me(Me.dtIMP_016.H_Irap2_EccRivColumn) = objValue

                Return decReturn
            End Get

            Set(ByVal Value As Decimal)
                Dim objValue As Object = Me(Me.dtIMP_016.H_Irap2_EccRivColumn)
                SetField(objValue, Value, Me.dtIMP_016.H_Irap2_EccRivColumn.ColumnName)
                Me(Me.dtIMP_016.H_Irap2_EccRivColumn) = objValue
            End Set
        End Property

        Public ReadOnly Property H_Irap2_EccRiv(ByVal bolNegative As Boolean) As Decimal
            Get
                Dim objValue As Object = Me(Me.dtIMP_016.H_Irap2_EccRivColumn)
                Dim decReturn As Decimal = GetFieldDec(objValue, Me.dtIMP_016.H_Irap2_EccRivColumn.ColumnName, bolNegative)
                Me(Me.dtIMP_016.H_Irap2_EccRivColumn) = objValue

                Return decReturn
            End Get
        End Property

        Public Property H_Irap2_CreCorr As Decimal
            Get
                Dim objValue As Object = Me(Me.dtIMP_016.H_Irap2_CreCorrColumn)
                Dim decReturn As Decimal = GetFieldDec(objValue, Me.dtIMP_016.H_Irap2_CreCorrColumn.ColumnName, False)
                Me(Me.dtIMP_016.H_Irap2_CreCorrColumn) = objValue

                Return decReturn
            End Get

            Set(ByVal Value As Decimal)
                Dim objValue As Object = Me(Me.dtIMP_016.H_Irap2_CreCorrColumn)
                SetField(objValue, Value, Me.dtIMP_016.H_Irap2_CreCorrColumn.ColumnName)
                Me(Me.dtIMP_016.H_Irap2_CreCorrColumn) = objValue
            End Set
        End Property

        Public ReadOnly Property H_Irap2_CreCorr(ByVal bolNegative As Boolean) As Decimal
            Get
                Dim objValue As Object = Me(Me.dtIMP_016.H_Irap2_CreCorrColumn)
                Dim decReturn As Decimal = GetFieldDec(objValue, Me.dtIMP_016.H_Irap2_CreCorrColumn.ColumnName, bolNegative)
                Me(Me.dtIMP_016.H_Irap2_CreCorrColumn) = objValue

                Return decReturn
            End Get
        End Property

        Public Property H_Irap2_EccCre As Decimal
            Get
                Dim objValue As Object = Me(Me.dtIMP_016.H_Irap2_EccCreColumn)
                Dim decReturn As Decimal = GetFieldDec(objValue, Me.dtIMP_016.H_Irap2_EccCreColumn.ColumnName, False)
                Me(Me.dtIMP_016.H_Irap2_EccCreColumn) = objValue

                Return decReturn
            End Get

            Set(ByVal Value As Decimal)
                Dim objValue As Object = Me(Me.dtIMP_016.H_Irap2_EccCreColumn)
                SetField(objValue, Value, Me.dtIMP_016.H_Irap2_EccCreColumn.ColumnName)
                Me(Me.dtIMP_016.H_Irap2_EccCreColumn) = objValue
            End Set
        End Property

        Public ReadOnly Property H_Irap2_EccCre(ByVal bolNegative As Boolean) As Decimal
            Get
                Dim objValue As Object = Me(Me.dtIMP_016.H_Irap2_EccCreColumn)
                Dim decReturn As Decimal = GetFieldDec(objValue, Me.dtIMP_016.H_Irap2_EccCreColumn.ColumnName, bolNegative)
                Me(Me.dtIMP_016.H_Irap2_EccCreColumn) = objValue

                Return decReturn
            End Get
        End Property

        Public Property H_IrapT_CrePre As Decimal
            Get
                Dim objValue As Object = Me(Me.dtIMP_016.H_IrapT_CrePreColumn)
                Dim decReturn As Decimal = GetFieldDec(objValue, Me.dtIMP_016.H_IrapT_CrePreColumn.ColumnName, False)
                Me(Me.dtIMP_016.H_IrapT_CrePreColumn) = objValue

                Return decReturn
            End Get

            Set(ByVal Value As Decimal)
                Dim objValue As Object = Me(Me.dtIMP_016.H_IrapT_CrePreColumn)
                SetField(objValue, Value, Me.dtIMP_016.H_IrapT_CrePreColumn.ColumnName)
                Me(Me.dtIMP_016.H_IrapT_CrePreColumn) = objValue
            End Set
        End Property

        Public ReadOnly Property H_IrapT_CrePre(ByVal bolNegative As Boolean) As Decimal
            Get
                Dim objValue As Object = Me(Me.dtIMP_016.H_IrapT_CrePreColumn)
                Dim decReturn As Decimal = GetFieldDec(objValue, Me.dtIMP_016.H_IrapT_CrePreColumn.ColumnName, bolNegative)
                Me(Me.dtIMP_016.H_IrapT_CrePreColumn) = objValue

                Return decReturn
            End Get
        End Property


    End Class


End Class
