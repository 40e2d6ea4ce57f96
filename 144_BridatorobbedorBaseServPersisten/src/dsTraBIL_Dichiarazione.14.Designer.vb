Partial Public Class dsTraBIL_Dichiarazione
    Inherits Global.Bridator.Framework.Base.Serv_DefBase.DataSetBase
    
    Partial Public Class _BIL_005Row
        Inherits Global.Bridator.Framework.Base.Serv_DefBase.DataRowBase
        
        Public ReadOnly Property CII5quaterRetro(ByVal bolNegative As Boolean) As Long
            Get
                Dim temp As Object = Me(Me.dtBIL_005.CII5quaterRetroColumn)
                CII5quaterRetro = Me.GetFieldlong(temp, Me.dtBIL_005.CII5quaterRetroColumn.ColumnName, bolNegative)
                Me(Me.dtBIL_005.CII5quaterRetroColumn) = temp
            End Get
		End Property
		
		Public Property CIIRetro As Long
			Get
				Dim temp As Object = Me(Me.dtBIL_005.CIIRetroColumn)
				CIIRetro = Me.GetFieldlong(temp, Me.dtBIL_005.CIIRetroColumn.ColumnName, False)
				Me(Me.dtBIL_005.CIIRetroColumn) = temp
			End Get
			Set
				Dim temp As Object = Me(Me.dtBIL_005.CIIRetroColumn)
				Me.SetField(temp, value, Me.dtBIL_005.CIIRetroColumn.ColumnName)
				Me(Me.dtBIL_005.CIIRetroColumn) = temp
			End Set
		End Property
		
		Public ReadOnly Property CIIRetro(ByVal bolNegative As Boolean) As Long
			Get
				Dim temp As Object = Me(Me.dtBIL_005.CIIRetroColumn)
				CIIRetro = Me.GetFieldlong(temp, Me.dtBIL_005.CIIRetroColumn.ColumnName, bolNegative)
				Me(Me.dtBIL_005.CIIRetroColumn) = temp
			End Get
		End Property
		
		Public Property CommentoCIIRetro As String
			Get
				Dim temp As Object = Me(Me.dtBIL_005.CommentoCIIRetroColumn)
				CommentoCIIRetro = Me.GetFieldString(temp, Me.dtBIL_005.CommentoCIIRetroColumn.ColumnName)
				Me(Me.dtBIL_005.CommentoCIIRetroColumn) = temp
			End Get
			Set
				Dim temp As Object = Me(Me.dtBIL_005.CommentoCIIRetroColumn)
				Me.SetField(temp, value, Me.dtBIL_005.CommentoCIIRetroColumn.ColumnName)
				Me(Me.dtBIL_005.CommentoCIIRetroColumn) = temp
			End Set
		End Property
		
		Public Property CommentoCII As String
			Get
				Dim temp As Object = Me(Me.dtBIL_005.CommentoCIIColumn)
				CommentoCII = Me.GetFieldString(temp, Me.dtBIL_005.CommentoCIIColumn.ColumnName)
				Me(Me.dtBIL_005.CommentoCIIColumn) = temp
			End Get
			Set
				Dim temp As Object = Me(Me.dtBIL_005.CommentoCIIColumn)
				Me.SetField(temp, value, Me.dtBIL_005.CommentoCIIColumn.ColumnName)
				Me(Me.dtBIL_005.CommentoCIIColumn) = temp
			End Set
		End Property
		
		Public Property IntroCIII As String
			Get
				Dim temp As Object = Me(Me.dtBIL_005.IntroCIIIColumn)
				IntroCIII = Me.GetFieldString(temp, Me.dtBIL_005.IntroCIIIColumn.ColumnName)
				Me(Me.dtBIL_005.IntroCIIIColumn) = temp
			End Get
			Set
				Dim temp As Object = Me(Me.dtBIL_005.IntroCIIIColumn)
				Me.SetField(temp, value, Me.dtBIL_005.IntroCIIIColumn.ColumnName)
				Me(Me.dtBIL_005.IntroCIIIColumn) = temp
			End Set
		End Property
		
		Public Property CIII1 As Long
			Get
				Dim temp As Object = Me(Me.dtBIL_005.CIII1Column)
				CIII1 = Me.GetFieldlong(temp, Me.dtBIL_005.CIII1Column.ColumnName, False)
				Me(Me.dtBIL_005.CIII1Column) = temp
			End Get
			Set
				Dim temp As Object = Me(Me.dtBIL_005.CIII1Column)
				Me.SetField(temp, value, Me.dtBIL_005.CIII1Column.ColumnName)
				Me(Me.dtBIL_005.CIII1Column) = temp
			End Set
		End Property
		
		Public ReadOnly Property CIII1(ByVal bolNegative As Boolean) As Long
			Get
				Dim temp As Object = Me(Me.dtBIL_005.CIII1Column)
				CIII1 = Me.GetFieldlong(temp, Me.dtBIL_005.CIII1Column.ColumnName, bolNegative)
				Me(Me.dtBIL_005.CIII1Column) = temp
			End Get
		End Property
		
		Public Property CIII1Var As Long
			Get
				Dim temp As Object = Me(Me.dtBIL_005.CIII1VarColumn)
				CIII1Var = Me.GetFieldlong(temp, Me.dtBIL_005.CIII1VarColumn.ColumnName, False)
				Me(Me.dtBIL_005.CIII1VarColumn) = temp
			End Get
			Set
				Dim temp As Object = Me(Me.dtBIL_005.CIII1VarColumn)
				Me.SetField(temp, value, Me.dtBIL_005.CIII1VarColumn.ColumnName)
				Me(Me.dtBIL_005.CIII1VarColumn) = temp
			End Set
		End Property
		
		Public ReadOnly Property CIII1Var(ByVal bolNegative As Boolean) As Long
			Get
				Dim temp As Object = Me(Me.dtBIL_005.CIII1VarColumn)
				CIII1Var = Me.GetFieldlong(temp, Me.dtBIL_005.CIII1VarColumn.ColumnName, bolNegative)
				Me(Me.dtBIL_005.CIII1VarColumn) = temp
			End Get
		End Property
		
		Public Property CIII2 As Long
			Get
				Dim temp As Object = Me(Me.dtBIL_005.CIII2Column)
				CIII2 = Me.GetFieldlong(temp, Me.dtBIL_005.CIII2Column.ColumnName, False)
				Me(Me.dtBIL_005.CIII2Column) = temp
			End Get
			Set
				Dim temp As Object = Me(Me.dtBIL_005.CIII2Column)
				Me.SetField(temp, value, Me.dtBIL_005.CIII2Column.ColumnName)
				Me(Me.dtBIL_005.CIII2Column) = temp
			End Set
		End Property
		
		Public ReadOnly Property CIII2(ByVal bolNegative As Boolean) As Long
			Get
				Dim temp As Object = Me(Me.dtBIL_005.CIII2Column)
				CIII2 = Me.GetFieldlong(temp, Me.dtBIL_005.CIII2Column.ColumnName, bolNegative)
				Me(Me.dtBIL_005.CIII2Column) = temp
			End Get
		End Property
		
		Public Property CIII2Var As Long
			Get
				Dim temp As Object = Me(Me.dtBIL_005.CIII2VarColumn)
				CIII2Var = Me.GetFieldlong(temp, Me.dtBIL_005.CIII2VarColumn.ColumnName, False)
				Me(Me.dtBIL_005.CIII2VarColumn) = temp
			End Get
			Set
				Dim temp As Object = Me(Me.dtBIL_005.CIII2VarColumn)
				Me.SetField(temp, value, Me.dtBIL_005.CIII2VarColumn.ColumnName)
				Me(Me.dtBIL_005.CIII2VarColumn) = temp
			End Set
		End Property
		
		Public ReadOnly Property CIII2Var(ByVal bolNegative As Boolean) As Long
			Get
				Dim temp As Object = Me(Me.dtBIL_005.CIII2VarColumn)
				CIII2Var = Me.GetFieldlong(temp, Me.dtBIL_005.CIII2VarColumn.ColumnName, bolNegative)
				Me(Me.dtBIL_005.CIII2VarColumn) = temp
			End Get
		End Property
		
		Public Property CIII3 As Long
			Get
				Dim temp As Object = Me(Me.dtBIL_005.CIII3Column)
				CIII3 = Me.GetFieldlong(temp, Me.dtBIL_005.CIII3Column.ColumnName, False)
				Me(Me.dtBIL_005.CIII3Column) = temp
			End Get
			Set
				Dim temp As Object = Me(Me.dtBIL_005.CIII3Column)
				Me.SetField(temp, value, Me.dtBIL_005.CIII3Column.ColumnName)
				Me(Me.dtBIL_005.CIII3Column) = temp
			End Set
		End Property
		
		Public ReadOnly Property CIII3(ByVal bolNegative As Boolean) As Long
			Get
				Dim temp As Object = Me(Me.dtBIL_005.CIII3Column)
				CIII3 = Me.GetFieldlong(temp, Me.dtBIL_005.CIII3Column.ColumnName, bolNegative)
				Me(Me.dtBIL_005.CIII3Column) = temp
			End Get
		End Property
		
		Public Property CIII3Var As Long
			Get
				Dim temp As Object = Me(Me.dtBIL_005.CIII3VarColumn)
				CIII3Var = Me.GetFieldlong(temp, Me.dtBIL_005.CIII3VarColumn.ColumnName, False)
				Me(Me.dtBIL_005.CIII3VarColumn) = temp
			End Get
			Set
				Dim temp As Object = Me(Me.dtBIL_005.CIII3VarColumn)
				Me.SetField(temp, value, Me.dtBIL_005.CIII3VarColumn.ColumnName)
				Me(Me.dtBIL_005.CIII3VarColumn) = temp
			End Set
		End Property
		
		Public ReadOnly Property CIII3Var(ByVal bolNegative As Boolean) As Long
			Get
				Dim temp As Object = Me(Me.dtBIL_005.CIII3VarColumn)
				CIII3Var = Me.GetFieldlong(temp, Me.dtBIL_005.CIII3VarColumn.ColumnName, bolNegative)
				Me(Me.dtBIL_005.CIII3VarColumn) = temp
			End Get
		End Property
		
		Public Property CIII3bis As Long
			Get
				Dim temp As Object = Me(Me.dtBIL_005.CIII3bisColumn)
				CIII3bis = Me.GetFieldlong(temp, Me.dtBIL_005.CIII3bisColumn.ColumnName, False)
				Me(Me.dtBIL_005.CIII3bisColumn) = temp
			End Get
			Set
				Dim temp As Object = Me(Me.dtBIL_005.CIII3bisColumn)
				Me.SetField(temp, value, Me.dtBIL_005.CIII3bisColumn.ColumnName)
				Me(Me.dtBIL_005.CIII3bisColumn) = temp
			End Set
		End Property
		
		Public ReadOnly Property CIII3bis(ByVal bolNegative As Boolean) As Long
			Get
				Dim temp As Object = Me(Me.dtBIL_005.CIII3bisColumn)
				CIII3bis = Me.GetFieldlong(temp, Me.dtBIL_005.CIII3bisColumn.ColumnName, bolNegative)
				Me(Me.dtBIL_005.CIII3bisColumn) = temp
			End Get
		End Property
		
		Public Property CIII3bisVar As Long
			Get
				Dim temp As Object = Me(Me.dtBIL_005.CIII3bisVarColumn)
				CIII3bisVar = Me.GetFieldlong(temp, Me.dtBIL_005.CIII3bisVarColumn.ColumnName, False)
				Me(Me.dtBIL_005.CIII3bisVarColumn) = temp
			End Get
			Set
				Dim temp As Object = Me(Me.dtBIL_005.CIII3bisVarColumn)
				Me.SetField(temp, value, Me.dtBIL_005.CIII3bisVarColumn.ColumnName)
				Me(Me.dtBIL_005.CIII3bisVarColumn) = temp
			End Set
		End Property
		
		Public ReadOnly Property CIII3bisVar(ByVal bolNegative As Boolean) As Long
			Get
				Dim temp As Object = Me(Me.dtBIL_005.CIII3bisVarColumn)
				CIII3bisVar = Me.GetFieldlong(temp, Me.dtBIL_005.CIII3bisVarColumn.ColumnName, bolNegative)
				Me(Me.dtBIL_005.CIII3bisVarColumn) = temp
			End Get
		End Property
		
		Public Property CIII4 As Long
			Get
				Dim temp As Object = Me(Me.dtBIL_005.CIII4Column)
				CIII4 = Me.GetFieldlong(temp, Me.dtBIL_005.CIII4Column.ColumnName, False)
				Me(Me.dtBIL_005.CIII4Column) = temp
			End Get
			Set
				Dim temp As Object = Me(Me.dtBIL_005.CIII4Column)
				Me.SetField(temp, value, Me.dtBIL_005.CIII4Column.ColumnName)
				Me(Me.dtBIL_005.CIII4Column) = temp
			End Set
		End Property
		
		Public ReadOnly Property CIII4(ByVal bolNegative As Boolean) As Long
			Get
				Dim temp As Object = Me(Me.dtBIL_005.CIII4Column)
				CIII4 = Me.GetFieldlong(temp, Me.dtBIL_005.CIII4Column.ColumnName, bolNegative)
				Me(Me.dtBIL_005.CIII4Column) = temp
			End Get
		End Property
		
		Public Property CIII4Var As Long
			Get
				Dim temp As Object = Me(Me.dtBIL_005.CIII4VarColumn)
				CIII4Var = Me.GetFieldlong(temp, Me.dtBIL_005.CIII4VarColumn.ColumnName, False)
				Me(Me.dtBIL_005.CIII4VarColumn) = temp
			End Get
			Set
				Dim temp As Object = Me(Me.dtBIL_005.CIII4VarColumn)
				Me.SetField(temp, value, Me.dtBIL_005.CIII4VarColumn.ColumnName)
				Me(Me.dtBIL_005.CIII4VarColumn) = temp
			End Set
		End Property
		
		Public ReadOnly Property CIII4Var(ByVal bolNegative As Boolean) As Long
			Get
				Dim temp As Object = Me(Me.dtBIL_005.CIII4VarColumn)
				CIII4Var = Me.GetFieldlong(temp, Me.dtBIL_005.CIII4VarColumn.ColumnName, bolNegative)
				Me(Me.dtBIL_005.CIII4VarColumn) = temp
			End Get
		End Property
		
		Public Property CIII5 As Long
			Get
				Dim temp As Object = Me(Me.dtBIL_005.CIII5Column)
				CIII5 = Me.GetFieldlong(temp, Me.dtBIL_005.CIII5Column.ColumnName, False)
				Me(Me.dtBIL_005.CIII5Column) = temp
			End Get
			Set
				Dim temp As Object = Me(Me.dtBIL_005.CIII5Column)
				Me.SetField(temp, value, Me.dtBIL_005.CIII5Column.ColumnName)
				Me(Me.dtBIL_005.CIII5Column) = temp
			End Set
		End Property
		
		Public ReadOnly Property CIII5(ByVal bolNegative As Boolean) As Long
			Get
				Dim temp As Object = Me(Me.dtBIL_005.CIII5Column)
				CIII5 = Me.GetFieldlong(temp, Me.dtBIL_005.CIII5Column.ColumnName, bolNegative)
				Me(Me.dtBIL_005.CIII5Column) = temp
			End Get
		End Property
		
		Public Property CIII5Var As Long
			Get
				Dim temp As Object = Me(Me.dtBIL_005.CIII5VarColumn)
				CIII5Var = Me.GetFieldlong(temp, Me.dtBIL_005.CIII5VarColumn.ColumnName, False)
				Me(Me.dtBIL_005.CIII5VarColumn) = temp
			End Get
			Set
				Dim temp As Object = Me(Me.dtBIL_005.CIII5VarColumn)
				Me.SetField(temp, value, Me.dtBIL_005.CIII5VarColumn.ColumnName)
				Me(Me.dtBIL_005.CIII5VarColumn) = temp
			End Set
		End Property
		
		Public ReadOnly Property CIII5Var(ByVal bolNegative As Boolean) As Long
			Get
				Dim temp As Object = Me(Me.dtBIL_005.CIII5VarColumn)
				CIII5Var = Me.GetFieldlong(temp, Me.dtBIL_005.CIII5VarColumn.ColumnName, bolNegative)
				Me(Me.dtBIL_005.CIII5VarColumn) = temp
			End Get
		End Property
		
		Public Property CIII6 As Long
			Get
				Dim temp As Object = Me(Me.dtBIL_005.CIII6Column)
				CIII6 = Me.GetFieldlong(temp, Me.dtBIL_005.CIII6Column.ColumnName, False)
				Me(Me.dtBIL_005.CIII6Column) = temp
			End Get
			Set
				Dim temp As Object = Me(Me.dtBIL_005.CIII6Column)
				Me.SetField(temp, value, Me.dtBIL_005.CIII6Column.ColumnName)
				Me(Me.dtBIL_005.CIII6Column) = temp
			End Set
		End Property
		
		Public ReadOnly Property CIII6(ByVal bolNegative As Boolean) As Long
			Get
				Dim temp As Object = Me(Me.dtBIL_005.CIII6Column)
				CIII6 = Me.GetFieldlong(temp, Me.dtBIL_005.CIII6Column.ColumnName, bolNegative)
				Me(Me.dtBIL_005.CIII6Column) = temp
			End Get
		End Property
		
		Public Property CIII6Var As Long
			Get
				Dim temp As Object = Me(Me.dtBIL_005.CIII6VarColumn)
				CIII6Var = Me.GetFieldlong(temp, Me.dtBIL_005.CIII6VarColumn.ColumnName, False)
				Me(Me.dtBIL_005.CIII6VarColumn) = temp
			End Get
			Set
				Dim temp As Object = Me(Me.dtBIL_005.CIII6VarColumn)
				Me.SetField(temp, value, Me.dtBIL_005.CIII6VarColumn.ColumnName)
				Me(Me.dtBIL_005.CIII6VarColumn) = temp
			End Set
		End Property
		
		Public ReadOnly Property CIII6Var(ByVal bolNegative As Boolean) As Long
			Get
				Dim temp As Object = Me(Me.dtBIL_005.CIII6VarColumn)
				CIII6Var = Me.GetFieldlong(temp, Me.dtBIL_005.CIII6VarColumn.ColumnName, bolNegative)
				Me(Me.dtBIL_005.CIII6VarColumn) = temp
			End Get
		End Property
		
		Public Property CIII7 As Long
			Get
				Dim temp As Object = Me(Me.dtBIL_005.CIII7Column)
				CIII7 = Me.GetFieldlong(temp, Me.dtBIL_005.CIII7Column.ColumnName, False)
				Me(Me.dtBIL_005.CIII7Column) = temp
			End Get
			Set
				Dim temp As Object = Me(Me.dtBIL_005.CIII7Column)
				Me.SetField(temp, value, Me.dtBIL_005.CIII7Column.ColumnName)
				Me(Me.dtBIL_005.CIII7Column) = temp
			End Set
		End Property
		
		Public ReadOnly Property CIII7(ByVal bolNegative As Boolean) As Long
			Get
				Dim temp As Object = Me(Me.dtBIL_005.CIII7Column)
				CIII7 = Me.GetFieldlong(temp, Me.dtBIL_005.CIII7Column.ColumnName, bolNegative)
				Me(Me.dtBIL_005.CIII7Column) = temp
			End Get
		End Property
		
		Public Property CIII7Var As Long
			Get
				Dim temp As Object = Me(Me.dtBIL_005.CIII7VarColumn)
				CIII7Var = Me.GetFieldlong(temp, Me.dtBIL_005.CIII7VarColumn.ColumnName, False)
				Me(Me.dtBIL_005.CIII7VarColumn) = temp
			End Get
			Set
				Dim temp As Object = Me(Me.dtBIL_005.CIII7VarColumn)
				Me.SetField(temp, value, Me.dtBIL_005.CIII7VarColumn.ColumnName)
				Me(Me.dtBIL_005.CIII7VarColumn) = temp
			End Set
		End Property
		
		Public ReadOnly Property CIII7Var(ByVal bolNegative As Boolean) As Long
			Get
				Dim temp As Object = Me(Me.dtBIL_005.CIII7VarColumn)
				CIII7Var = Me.GetFieldlong(temp, Me.dtBIL_005.CIII7VarColumn.ColumnName, bolNegative)
				Me(Me.dtBIL_005.CIII7VarColumn) = temp
			End Get
		End Property
		
		Public Property CIII As Long
			Get
				Dim temp As Object = Me(Me.dtBIL_005.CIIIColumn)
				CIII = Me.GetFieldlong(temp, Me.dtBIL_005.CIIIColumn.ColumnName, False)
				Me(Me.dtBIL_005.CIIIColumn) = temp
			End Get
			Set
				Dim temp As Object = Me(Me.dtBIL_005.CIIIColumn)
				Me.SetField(temp, value, Me.dtBIL_005.CIIIColumn.ColumnName)
				Me(Me.dtBIL_005.CIIIColumn) = temp
			End Set
		End Property
		
		Public ReadOnly Property CIII(ByVal bolNegative As Boolean) As Long
			Get
				Dim temp As Object = Me(Me.dtBIL_005.CIIIColumn)
				CIII = Me.GetFieldlong(temp, Me.dtBIL_005.CIIIColumn.ColumnName, bolNegative)
				Me(Me.dtBIL_005.CIIIColumn) = temp
			End Get
		End Property
		
		Public Property CIIIVar As Long
			Get
				Dim temp As Object = Me(Me.dtBIL_005.CIIIVarColumn)
				CIIIVar = Me.GetFieldlong(temp, Me.dtBIL_005.CIIIVarColumn.ColumnName, False)
				Me(Me.dtBIL_005.CIIIVarColumn) = temp
			End Get
			Set
				Dim temp As Object = Me(Me.dtBIL_005.CIIIVarColumn)
				Me.SetField(temp, value, Me.dtBIL_005.CIIIVarColumn.ColumnName)
				Me(Me.dtBIL_005.CIIIVarColumn) = temp
			End Set
		End Property
		
		Public ReadOnly Property CIIIVar(ByVal bolNegative As Boolean) As Long
			Get
				Dim temp As Object = Me(Me.dtBIL_005.CIIIVarColumn)
				CIIIVar = Me.GetFieldlong(temp, Me.dtBIL_005.CIIIVarColumn.ColumnName, bolNegative)
				Me(Me.dtBIL_005.CIIIVarColumn) = temp
			End Get
		End Property
		
		Public Property CommentoCIII As String
			Get
				Dim temp As Object = Me(Me.dtBIL_005.CommentoCIIIColumn)
				CommentoCIII = Me.GetFieldString(temp, Me.dtBIL_005.CommentoCIIIColumn.ColumnName)
				Me(Me.dtBIL_005.CommentoCIIIColumn) = temp
			End Get
			Set
				Dim temp As Object = Me(Me.dtBIL_005.CommentoCIIIColumn)
				Me.SetField(temp, value, Me.dtBIL_005.CommentoCIIIColumn.ColumnName)
				Me(Me.dtBIL_005.CommentoCIIIColumn) = temp
			End Set
		End Property
		
		Public Property IntroPartContrAC As String
			Get
				Dim temp As Object = Me(Me.dtBIL_005.IntroPartContrACColumn)
				IntroPartContrAC = Me.GetFieldString(temp, Me.dtBIL_005.IntroPartContrACColumn.ColumnName)
				Me(Me.dtBIL_005.IntroPartContrACColumn) = temp
			End Get
			Set
				Dim temp As Object = Me(Me.dtBIL_005.IntroPartContrACColumn)
				Me.SetField(temp, value, Me.dtBIL_005.IntroPartContrACColumn.ColumnName)
				Me(Me.dtBIL_005.IntroPartContrACColumn) = temp
			End Set
		End Property
		
    End Class
    
End Class
