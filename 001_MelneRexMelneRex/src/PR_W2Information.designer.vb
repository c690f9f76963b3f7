<Global.System.Data.Linq.Mapping.TableAttribute()>  _
Public Class PR_W2Information
    Implements System.ComponentModel.INotifyPropertyChanging, System.ComponentModel.INotifyPropertyChanged
	
	Private Shared emptyChangingEventArgs As Global.System.ComponentModel.PropertyChangingEventArgs
	
	Private _Year As Global.System.Nullable(Of Integer)
	
	Private _EmpID As Global.System.Nullable(Of Long)
	
	Private _Id As Long
	
	Private _ChangedDate As Global.System.Nullable(Of Date)
	
	Private _FieldVoid As Global.System.Nullable(Of Boolean)
	
	Private _Field1 As Global.System.Nullable(Of Decimal)
	
	Private _Field2 As Global.System.Nullable(Of Decimal)
	
	Private _Field3 As Global.System.Nullable(Of Decimal)
	
	Private _Field4 As Global.System.Nullable(Of Decimal)
	
	Private _Field5 As Global.System.Nullable(Of Decimal)
	
	Private _Field6 As Global.System.Nullable(Of Decimal)
	
	Private _Field7 As Global.System.Nullable(Of Decimal)
	
	Private _Field8 As Global.System.Nullable(Of Decimal)
	
	Private _Field9 As Global.System.Nullable(Of Decimal)
	
	Private _Field10 As Global.System.Nullable(Of Decimal)
	
	Private _Field11 As Global.System.Nullable(Of Decimal)
	
	Private _Field12_1 As Global.System.Nullable(Of Decimal)
	
	Private _Field12_2 As Global.System.Nullable(Of Decimal)
	
	Private _Field12_3 As Global.System.Nullable(Of Decimal)
	
	Private _Field12_4 As Global.System.Nullable(Of Decimal)
	
	Private _Field13_1 As Global.System.Nullable(Of Boolean)
	
	Private _Field13_2 As Global.System.Nullable(Of Boolean)
	
	Private _Field13_3 As Global.System.Nullable(Of Boolean)
	
	Private _Field14_1 As Global.System.Nullable(Of Decimal)
	
	Private _Field14_2 As Global.System.Nullable(Of Decimal)
	
	Private _Field14_3 As Global.System.Nullable(Of Decimal)
	
	Private _Field14_4 As Global.System.Nullable(Of Decimal)
	
	Private _Field15_1 As String
	
	Private _Field15_2 As String
	
	Private _Field16_1 As Global.System.Nullable(Of Decimal)
	
	Private _Field16_2 As Global.System.Nullable(Of Decimal)
	
	Private _Field17_1 As Global.System.Nullable(Of Decimal)
	
	Private _Field17_2 As Global.System.Nullable(Of Decimal)
	
	Private _Field18_1 As Global.System.Nullable(Of Decimal)
	
	Private _Field18_2 As Global.System.Nullable(Of Decimal)
	
	Private _Field19_1 As Global.System.Nullable(Of Decimal)
	
	Private _Field19_2 As Global.System.Nullable(Of Decimal)
	
	Private _Field20_1 As String
	
	Private _Field20_2 As String
	
	Private _CreateDate As Global.System.Nullable(Of Date)
	
	Private _Field12_1Code As String
	
	Private _Field12_2Code As String
	
	Private _Field12_3Code As String
	
	Private _Field12_4Code As String
	
	Private _Field14_1Code As String
	
	Private _Field14_2Code As String
	
	Private _Field14_3Code As String
	
	Private _Field14_4Code As String
	
	Private _AUXW2 As Global.System.Nullable(Of Boolean)
	
	Private _Field14b_1Code As String
	
	Private _Field14b_2Code As String
	
	Private _goz_1_Amount As Global.System.Nullable(Of Decimal)
	
	Private _goz_2a_Amount As Global.System.Nullable(Of Decimal)
	
	Private _goz_2b_Amount As Global.System.Nullable(Of Decimal)
	
	Private _goz_2c_Amount As Global.System.Nullable(Of Decimal)
	
	Private _goz_12a_Amount As Global.System.Nullable(Of Decimal)
	
	Private _goz_12b_Amount As Global.System.Nullable(Of Decimal)
	
	Private _goz_12c_Amount As Global.System.Nullable(Of Decimal)
	
	Private _goz_12d_Amount As Global.System.Nullable(Of Decimal)
	
	Private _goz_12f_Amount As Global.System.Nullable(Of Decimal)
	
	Private _goz_12g_Amount As Global.System.Nullable(Of Decimal)
	
	Private _goz_12h_Amount As Global.System.Nullable(Of Decimal)
	
	Private _goz_12j_Amount As Global.System.Nullable(Of Decimal)
	
	Private _goz_12K_Amount As Global.System.Nullable(Of Decimal)
	
	Private _goz_14_Amount1 As Global.System.Nullable(Of Decimal)
	
	Private _goz_14_Amount2 As Global.System.Nullable(Of Decimal)
	
	Private _goz_14_Amount3 As Global.System.Nullable(Of Decimal)
	
	Private _goz_14_Amount4 As Global.System.Nullable(Of Decimal)
	
	Private _goz_12f_Code As String
	
	Private _goz_12g_Code As String
	
	Private _goz_12h_Code As String
	
	Private _goz_12j_Code As String
	
	Private _goz_13p_ST_3b As String
	
	Private _goz_13r_3b As String
	
	Private _goz_13s_3b As String
	
	Private _goz_13t_3b As String
	
	Private _goz_205 As Boolean
	
	Private _goz_401k As Boolean
	
	Private _goz_457 As Boolean
	
	Private _PR_EmployeeInfo As Global.System.Data.Linq.EntityRef(Of PR_EmployeeInfo)
	
	Public Event PropertyChanging As Global.System.ComponentModel.PropertyChangingEventHandler Implements Global.System.ComponentModel.INotifyPropertyChanging.PropertyChanging
	
	Public Event PropertyChanged As Global.System.ComponentModel.PropertyChangedEventHandler Implements Global.System.ComponentModel.INotifyPropertyChanged.PropertyChanged
	
	Shared Sub New()
		PR_W2Information.emptyChangingEventArgs = New Global.System.ComponentModel.PropertyChangingEventArgs(String.Empty)
	End Sub
	
	Public Sub New()
		
		MyBase.New
		
	End Sub
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Year", DbType:="Int")>  _
	Public Property Year() As Global.System.Nullable(Of Integer)
		Get
			Return Me._Year
		End Get		
		Set
			
			If (Me._Year.Equals(value) = false) Then 
				Me.SendPropertyChanging
				Me._Year = value
				Me.SendPropertyChanged("Year")
			End If
			
		End Set
		
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_EmpID", DbType:="BigInt")>  _
	Public Property EmpID() As Global.System.Nullable(Of Long)
		Get
			Return Me._EmpID
		End Get		
		Set
			
			If (Me._EmpID.Equals(value) = false) Then 
				Me.SendPropertyChanging
				Me._EmpID = value
				Me.SendPropertyChanged("EmpID")
			End If
			
		End Set
		
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Name:="id", Storage:="_Id", AutoSync:=Global.System.Data.Linq.Mapping.AutoSync.OnInsert, DbType:="BigInt NOT NULL IDENTITY", IsPrimaryKey:=true, IsDbGenerated:=true)>  _
	Public Property Id() As Long
		Get
			Return Me._Id
		End Get		
		Set
			
			If ((Me._Id = value)  _
						= false) Then 
				Me.SendPropertyChanging
				Me._Id = value
				Me.SendPropertyChanged("Id")
			End If
			
		End Set
		
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_ChangedDate", DbType:="DateTime")>  _
	Public Property ChangedDate() As Global.System.Nullable(Of Date)
		Get
			Return Me._ChangedDate
		End Get		
		Set
			
			If (Me._ChangedDate.Equals(value) = false) Then 
				Me.SendPropertyChanging
				Me._ChangedDate = value
				Me.SendPropertyChanged("ChangedDate")
			End If
			
		End Set
		
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_FieldVoid", DbType:="Bit")>  _
	Public Property FieldVoid() As Global.System.Nullable(Of Boolean)
		Get
			Return Me._FieldVoid
		End Get		
		Set
			
			If (Me._FieldVoid.Equals(value) = false) Then 
				Me.SendPropertyChanging
				Me._FieldVoid = value
				Me.SendPropertyChanged("FieldVoid")
			End If
			
		End Set
		
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Field1", DbType:="Decimal(18,2)")>  _
	Public Property Field1() As Global.System.Nullable(Of Decimal)
		Get
			Return Me._Field1
		End Get		
		Set
			
			If (Me._Field1.Equals(value) = false) Then 
				Me.SendPropertyChanging
				Me._Field1 = value
				Me.SendPropertyChanged("Field1")
			End If
			
		End Set
		
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Field2", DbType:="Decimal(18,2)")>  _
	Public Property Field2() As Global.System.Nullable(Of Decimal)
		Get
			Return Me._Field2
		End Get		
		Set
			
			If (Me._Field2.Equals(value) = false) Then 
				Me.SendPropertyChanging
				Me._Field2 = value
				Me.SendPropertyChanged("Field2")
			End If
			
		End Set
		
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Field3", DbType:="Decimal(18,2)")>  _
	Public Property Field3() As Global.System.Nullable(Of Decimal)
		Get
			Return Me._Field3
		End Get		
		Set
			
			If (Me._Field3.Equals(value) = false) Then 
				Me.SendPropertyChanging
				Me._Field3 = value
				Me.SendPropertyChanged("Field3")
			End If
			
		End Set
		
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Field4", DbType:="Decimal(18,2)")>  _
	Public Property Field4() As Global.System.Nullable(Of Decimal)
		Get
			Return Me._Field4
		End Get		
		Set
			
			If (Me._Field4.Equals(value) = false) Then 
				Me.SendPropertyChanging
				Me._Field4 = value
				Me.SendPropertyChanged("Field4")
			End If
			
		End Set
		
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Field5", DbType:="Decimal(18,2)")>  _
	Public Property Field5() As Global.System.Nullable(Of Decimal)
		Get
			Return Me._Field5
		End Get		
		Set
			
			If (Me._Field5.Equals(value) = false) Then 
				Me.SendPropertyChanging
				Me._Field5 = value
				Me.SendPropertyChanged("Field5")
			End If
			
		End Set
		
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Field6", DbType:="Decimal(18,2)")>  _
	Public Property Field6() As Global.System.Nullable(Of Decimal)
		Get
			Return Me._Field6
		End Get		
		Set
			
			If (Me._Field6.Equals(value) = false) Then 
				Me.SendPropertyChanging
				Me._Field6 = value
				Me.SendPropertyChanged("Field6")
			End If
			
		End Set
		
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Field7", DbType:="Decimal(18,2)")>  _
	Public Property Field7() As Global.System.Nullable(Of Decimal)
		Get
			Return Me._Field7
		End Get		
		Set
			
			If (Me._Field7.Equals(value) = false) Then 
				Me.SendPropertyChanging
				Me._Field7 = value
				Me.SendPropertyChanged("Field7")
			End If
			
		End Set
		
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Field8", DbType:="Decimal(18,2)")>  _
	Public Property Field8() As Global.System.Nullable(Of Decimal)
		Get
			Return Me._Field8
		End Get		
		Set
			
			If (Me._Field8.Equals(value) = false) Then 
				Me.SendPropertyChanging
				Me._Field8 = value
				Me.SendPropertyChanged("Field8")
			End If
			
		End Set
		
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Field9", DbType:="Decimal(18,2)")>  _
	Public Property Field9() As Global.System.Nullable(Of Decimal)
		Get
			Return Me._Field9
		End Get		
		Set
			
			If (Me._Field9.Equals(value) = false) Then 
				Me.SendPropertyChanging
				Me._Field9 = value
				Me.SendPropertyChanged("Field9")
			End If
			
		End Set
		
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Field10", DbType:="Decimal(18,2)")>  _
	Public Property Field10() As Global.System.Nullable(Of Decimal)
		Get
			Return Me._Field10
		End Get		
		Set
			
			If (Me._Field10.Equals(value) = false) Then 
				Me.SendPropertyChanging
				Me._Field10 = value
				Me.SendPropertyChanged("Field10")
			End If
			
		End Set
		
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Field11", DbType:="Decimal(18,2)")>  _
	Public Property Field11() As Global.System.Nullable(Of Decimal)
		Get
			Return Me._Field11
		End Get		
		Set
			
			If (Me._Field11.Equals(value) = false) Then 
				Me.SendPropertyChanging
				Me._Field11 = value
				Me.SendPropertyChanged("Field11")
			End If
			
		End Set
		
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Field12_1", DbType:="Decimal(18,2)")>  _
	Public Property Field12_1() As Global.System.Nullable(Of Decimal)
		Get
			Return Me._Field12_1
		End Get		
		Set
			
			If (Me._Field12_1.Equals(value) = false) Then 
				Me.SendPropertyChanging
				Me._Field12_1 = value
				Me.SendPropertyChanged("Field12_1")
			End If
			
		End Set
		
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Field12_2", DbType:="Decimal(18,2)")>  _
	Public Property Field12_2() As Global.System.Nullable(Of Decimal)
		Get
			Return Me._Field12_2
		End Get		
		Set
			
			If (Me._Field12_2.Equals(value) = false) Then 
				Me.SendPropertyChanging
				Me._Field12_2 = value
				Me.SendPropertyChanged("Field12_2")
			End If
			
		End Set
		
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Field12_3", DbType:="Decimal(18,2)")>  _
	Public Property Field12_3() As Global.System.Nullable(Of Decimal)
		Get
			Return Me._Field12_3
		End Get		
		Set
			
			If (Me._Field12_3.Equals(value) = false) Then 
				Me.SendPropertyChanging
				Me._Field12_3 = value
				Me.SendPropertyChanged("Field12_3")
			End If
			
		End Set
		
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Field12_4", DbType:="Decimal(18,2)")>  _
	Public Property Field12_4() As Global.System.Nullable(Of Decimal)
		Get
			Return Me._Field12_4
		End Get		
		Set
			
			If (Me._Field12_4.Equals(value) = false) Then 
				Me.SendPropertyChanging
				Me._Field12_4 = value
				Me.SendPropertyChanged("Field12_4")
			End If
			
		End Set
		
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Field13_1", DbType:="Bit")>  _
	Public Property Field13_1() As Global.System.Nullable(Of Boolean)
		Get
			Return Me._Field13_1
		End Get		
		Set
			
			If (Me._Field13_1.Equals(value) = false) Then 
				Me.SendPropertyChanging
				Me._Field13_1 = value
				Me.SendPropertyChanged("Field13_1")
			End If
			
		End Set
		
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Field13_2", DbType:="Bit")>  _
	Public Property Field13_2() As Global.System.Nullable(Of Boolean)
		Get
			Return Me._Field13_2
		End Get		
		Set
			
			If (Me._Field13_2.Equals(value) = false) Then 
				Me.SendPropertyChanging
				Me._Field13_2 = value
				Me.SendPropertyChanged("Field13_2")
			End If
			
		End Set
		
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Field13_3", DbType:="Bit")>  _
	Public Property Field13_3() As Global.System.Nullable(Of Boolean)
		Get
			Return Me._Field13_3
		End Get		
		Set
			
			If (Me._Field13_3.Equals(value) = false) Then 
				Me.SendPropertyChanging
				Me._Field13_3 = value
				Me.SendPropertyChanged("Field13_3")
			End If
			
		End Set
		
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Field14_1", DbType:="Decimal(18,2)")>  _
	Public Property Field14_1() As Global.System.Nullable(Of Decimal)
		Get
			Return Me._Field14_1
		End Get		
		Set
			
			If (Me._Field14_1.Equals(value) = false) Then 
				Me.SendPropertyChanging
				Me._Field14_1 = value
				Me.SendPropertyChanged("Field14_1")
			End If
			
		End Set
		
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Field14_2", DbType:="Decimal(18,2)")>  _
	Public Property Field14_2() As Global.System.Nullable(Of Decimal)
		Get
			Return Me._Field14_2
		End Get		
		Set
			
			If (Me._Field14_2.Equals(value) = false) Then 
				Me.SendPropertyChanging
				Me._Field14_2 = value
				Me.SendPropertyChanged("Field14_2")
			End If
			
		End Set
		
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Field14_3", DbType:="Decimal(18,2)")>  _
	Public Property Field14_3() As Global.System.Nullable(Of Decimal)
		Get
			Return Me._Field14_3
		End Get		
		Set
			
			If (Me._Field14_3.Equals(value) = false) Then 
				Me.SendPropertyChanging
				Me._Field14_3 = value
				Me.SendPropertyChanged("Field14_3")
			End If
			
		End Set
		
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Field14_4", DbType:="Decimal(18,2)")>  _
	Public Property Field14_4() As Global.System.Nullable(Of Decimal)
		Get
			Return Me._Field14_4
		End Get		
		Set
			
			If (Me._Field14_4.Equals(value) = false) Then 
				Me.SendPropertyChanging
				Me._Field14_4 = value
				Me.SendPropertyChanged("Field14_4")
			End If
			
		End Set
		
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Field15_1", DbType:="NVarChar(2)")>  _
	Public Property Field15_1() As String
		Get
			Return Me._Field15_1
		End Get		
		Set
			
			If (String.Equals(Me._Field15_1, value) = false) Then 
				Me.SendPropertyChanging
				Me._Field15_1 = value
				Me.SendPropertyChanged("Field15_1")
			End If
			
		End Set
		
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Field15_2", DbType:="NVarChar(2)")>  _
	Public Property Field15_2() As String
		Get
			Return Me._Field15_2
		End Get		
		Set
			
			If (String.Equals(Me._Field15_2, value) = false) Then 
				Me.SendPropertyChanging
				Me._Field15_2 = value
				Me.SendPropertyChanged("Field15_2")
			End If
			
		End Set
		
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Field16_1", DbType:="Decimal(18,2)")>  _
	Public Property Field16_1() As Global.System.Nullable(Of Decimal)
		Get
			Return Me._Field16_1
		End Get		
		Set
			
			If (Me._Field16_1.Equals(value) = false) Then 
				Me.SendPropertyChanging
				Me._Field16_1 = value
				Me.SendPropertyChanged("Field16_1")
			End If
			
		End Set
		
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Field16_2", DbType:="Decimal(18,2)")>  _
	Public Property Field16_2() As Global.System.Nullable(Of Decimal)
		Get
			Return Me._Field16_2
		End Get		
		Set
			
			If (Me._Field16_2.Equals(value) = false) Then 
				Me.SendPropertyChanging
				Me._Field16_2 = value
				Me.SendPropertyChanged("Field16_2")
			End If
			
		End Set
		
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Field17_1", DbType:="Decimal(18,2)")>  _
	Public Property Field17_1() As Global.System.Nullable(Of Decimal)
		Get
			Return Me._Field17_1
		End Get		
		Set
			
			If (Me._Field17_1.Equals(value) = false) Then 
				Me.SendPropertyChanging
				Me._Field17_1 = value
				Me.SendPropertyChanged("Field17_1")
			End If
			
		End Set
		
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Field17_2", DbType:="Decimal(18,2)")>  _
	Public Property Field17_2() As Global.System.Nullable(Of Decimal)
		Get
			Return Me._Field17_2
		End Get		
		Set
			
			If (Me._Field17_2.Equals(value) = false) Then 
				Me.SendPropertyChanging
				Me._Field17_2 = value
				Me.SendPropertyChanged("Field17_2")
			End If
			
		End Set
		
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Field18_1", DbType:="Decimal(18,2)")>  _
	Public Property Field18_1() As Global.System.Nullable(Of Decimal)
		Get
			Return Me._Field18_1
		End Get		
		Set
			
			If (Me._Field18_1.Equals(value) = false) Then 
				Me.SendPropertyChanging
				Me._Field18_1 = value
				Me.SendPropertyChanged("Field18_1")
			End If
			
		End Set
		
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Field18_2", DbType:="Decimal(18,2)")>  _
	Public Property Field18_2() As Global.System.Nullable(Of Decimal)
		Get
			Return Me._Field18_2
		End Get		
		Set
			
			If (Me._Field18_2.Equals(value) = false) Then 
				Me.SendPropertyChanging
				Me._Field18_2 = value
				Me.SendPropertyChanged("Field18_2")
			End If
			
		End Set
		
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Field19_1", DbType:="Decimal(18,2)")>  _
	Public Property Field19_1() As Global.System.Nullable(Of Decimal)
		Get
			Return Me._Field19_1
		End Get		
		Set
			
			If (Me._Field19_1.Equals(value) = false) Then 
				Me.SendPropertyChanging
				Me._Field19_1 = value
				Me.SendPropertyChanged("Field19_1")
			End If
			
		End Set
		
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Field19_2", DbType:="Decimal(18,2)")>  _
	Public Property Field19_2() As Global.System.Nullable(Of Decimal)
		Get
			Return Me._Field19_2
		End Get		
		Set
			
			If (Me._Field19_2.Equals(value) = false) Then 
				Me.SendPropertyChanging
				Me._Field19_2 = value
				Me.SendPropertyChanged("Field19_2")
			End If
			
		End Set
		
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Field20_1", DbType:="NVarChar(20)")>  _
	Public Property Field20_1() As String
		Get
			Return Me._Field20_1
		End Get		
		Set
			
			If (String.Equals(Me._Field20_1, value) = false) Then 
				Me.SendPropertyChanging
				Me._Field20_1 = value
				Me.SendPropertyChanged("Field20_1")
			End If
			
		End Set
		
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Field20_2", DbType:="NVarChar(20)")>  _
	Public Property Field20_2() As String
		Get
			Return Me._Field20_2
		End Get		
		Set
			
			If (String.Equals(Me._Field20_2, value) = false) Then 
				Me.SendPropertyChanging
				Me._Field20_2 = value
				Me.SendPropertyChanged("Field20_2")
			End If
			
		End Set
		
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_CreateDate", DbType:="DateTime")>  _
	Public Property CreateDate() As Global.System.Nullable(Of Date)
		Get
			Return Me._CreateDate
		End Get		
		Set
			
			If (Me._CreateDate.Equals(value) = false) Then 
				Me.SendPropertyChanging
				Me._CreateDate = value
				Me.SendPropertyChanged("CreateDate")
			End If
			
		End Set
		
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Field12_1Code", DbType:="NVarChar(2)")>  _
	Public Property Field12_1Code() As String
		Get
			Return Me._Field12_1Code
		End Get		
		Set
			
			If (String.Equals(Me._Field12_1Code, value) = false) Then 
				Me.SendPropertyChanging
				Me._Field12_1Code = value
				Me.SendPropertyChanged("Field12_1Code")
			End If
			
		End Set
		
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Field12_2Code", DbType:="NVarChar(2)")>  _
	Public Property Field12_2Code() As String
		Get
			Return Me._Field12_2Code
		End Get		
		Set
			
			If (String.Equals(Me._Field12_2Code, value) = false) Then 
				Me.SendPropertyChanging
				Me._Field12_2Code = value
				Me.SendPropertyChanged("Field12_2Code")
			End If
			
		End Set
		
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Field12_3Code", DbType:="NVarChar(2)")>  _
	Public Property Field12_3Code() As String
		Get
			Return Me._Field12_3Code
		End Get		
		Set
			
			If (String.Equals(Me._Field12_3Code, value) = false) Then 
				Me.SendPropertyChanging
				Me._Field12_3Code = value
				Me.SendPropertyChanged("Field12_3Code")
			End If
			
		End Set
		
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Field12_4Code", DbType:="NVarChar(2)")>  _
	Public Property Field12_4Code() As String
		Get
			Return Me._Field12_4Code
		End Get		
		Set
			
			If (String.Equals(Me._Field12_4Code, value) = false) Then 
				Me.SendPropertyChanging
				Me._Field12_4Code = value
				Me.SendPropertyChanged("Field12_4Code")
			End If
			
		End Set
		
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Field14_1Code", DbType:="NVarChar(12)")>  _
	Public Property Field14_1Code() As String
		Get
			Return Me._Field14_1Code
		End Get		
		Set
			
			If (String.Equals(Me._Field14_1Code, value) = false) Then 
				Me.SendPropertyChanging
				Me._Field14_1Code = value
				Me.SendPropertyChanged("Field14_1Code")
			End If
			
		End Set
		
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Field14_2Code", DbType:="NVarChar(12)")>  _
	Public Property Field14_2Code() As String
		Get
			Return Me._Field14_2Code
		End Get		
		Set
			
			If (String.Equals(Me._Field14_2Code, value) = false) Then 
				Me.SendPropertyChanging
				Me._Field14_2Code = value
				Me.SendPropertyChanged("Field14_2Code")
			End If
			
		End Set
		
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Field14_3Code", DbType:="NVarChar(12)")>  _
	Public Property Field14_3Code() As String
		Get
			Return Me._Field14_3Code
		End Get		
		Set
			
			If (String.Equals(Me._Field14_3Code, value) = false) Then 
				Me.SendPropertyChanging
				Me._Field14_3Code = value
				Me.SendPropertyChanged("Field14_3Code")
			End If
			
		End Set
		
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Field14_4Code", DbType:="NVarChar(12)")>  _
	Public Property Field14_4Code() As String
		Get
			Return Me._Field14_4Code
		End Get		
		Set
			
			If (String.Equals(Me._Field14_4Code, value) = false) Then 
				Me.SendPropertyChanging
				Me._Field14_4Code = value
				Me.SendPropertyChanged("Field14_4Code")
			End If
			
		End Set
		
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_AUXW2", DbType:="Bit")>  _
	Public Property AUXW2() As Global.System.Nullable(Of Boolean)
		Get
			Return Me._AUXW2
		End Get		
		Set
			
			If (Me._AUXW2.Equals(value) = false) Then 
				Me.SendPropertyChanging
				Me._AUXW2 = value
				Me.SendPropertyChanged("AUXW2")
			End If
			
		End Set
		
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Field14b_1Code", DbType:="NVarChar(5) NOT NULL", CanBeNull:=false)>  _
	Public Property Field14b_1Code() As String
		Get
			Return Me._Field14b_1Code
		End Get		
		Set
			
			If (String.Equals(Me._Field14b_1Code, value) = false) Then 
				Me.SendPropertyChanging
				Me._Field14b_1Code = value
				Me.SendPropertyChanged("Field14b_1Code")
			End If
			
		End Set
		
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Field14b_2Code", DbType:="NVarChar(5) NOT NULL", CanBeNull:=false)>  _
	Public Property Field14b_2Code() As String
		Get
			Return Me._Field14b_2Code
		End Get		
		Set
			
			If (String.Equals(Me._Field14b_2Code, value) = false) Then 
				Me.SendPropertyChanging
				Me._Field14b_2Code = value
				Me.SendPropertyChanged("Field14b_2Code")
			End If
			
		End Set
		
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_goz_1_Amount", DbType:="Decimal(18,2)")>  _
	Public Property goz_1_Amount() As Global.System.Nullable(Of Decimal)
		Get
			Return Me._goz_1_Amount
		End Get		
		Set
			
			If (Me._goz_1_Amount.Equals(value) = false) Then 
				Me.SendPropertyChanging
				Me._goz_1_Amount = value
				Me.SendPropertyChanged("goz_1_Amount")
			End If
			
		End Set
		
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_goz_2a_Amount", DbType:="Decimal(18,2)")>  _
	Public Property goz_2a_Amount() As Global.System.Nullable(Of Decimal)
		Get
			Return Me._goz_2a_Amount
		End Get		
		Set
			
			If (Me._goz_2a_Amount.Equals(value) = false) Then 
				Me.SendPropertyChanging
				Me._goz_2a_Amount = value
				Me.SendPropertyChanged("goz_2a_Amount")
			End If
			
		End Set
		
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_goz_2b_Amount", DbType:="Decimal(18,2)")>  _
	Public Property goz_2b_Amount() As Global.System.Nullable(Of Decimal)
		Get
			Return Me._goz_2b_Amount
		End Get		
		Set
			
			If (Me._goz_2b_Amount.Equals(value) = false) Then 
				Me.SendPropertyChanging
				Me._goz_2b_Amount = value
				Me.SendPropertyChanged("goz_2b_Amount")
			End If
			
		End Set
		
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_goz_2c_Amount", DbType:="Decimal(18,2)")>  _
	Public Property goz_2c_Amount() As Global.System.Nullable(Of Decimal)
		Get
			Return Me._goz_2c_Amount
		End Get		
		Set
			
			If (Me._goz_2c_Amount.Equals(value) = false) Then 
				Me.SendPropertyChanging
				Me._goz_2c_Amount = value
				Me.SendPropertyChanged("goz_2c_Amount")
			End If
			
		End Set
		
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_goz_12a_Amount", DbType:="Decimal(18,2)")>  _
	Public Property goz_12a_Amount() As Global.System.Nullable(Of Decimal)
		Get
			Return Me._goz_12a_Amount
		End Get		
		Set
			
			If (Me._goz_12a_Amount.Equals(value) = false) Then 
				Me.SendPropertyChanging
				Me._goz_12a_Amount = value
				Me.SendPropertyChanged("goz_12a_Amount")
			End If
			
		End Set
		
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_goz_12b_Amount", DbType:="Decimal(18,2)")>  _
	Public Property goz_12b_Amount() As Global.System.Nullable(Of Decimal)
		Get
			Return Me._goz_12b_Amount
		End Get		
		Set
			
			If (Me._goz_12b_Amount.Equals(value) = false) Then 
				Me.SendPropertyChanging
				Me._goz_12b_Amount = value
				Me.SendPropertyChanged("goz_12b_Amount")
			End If
			
		End Set
		
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_goz_12c_Amount", DbType:="Decimal(18,2)")>  _
	Public Property goz_12c_Amount() As Global.System.Nullable(Of Decimal)
		Get
			Return Me._goz_12c_Amount
		End Get		
		Set
			
			If (Me._goz_12c_Amount.Equals(value) = false) Then 
				Me.SendPropertyChanging
				Me._goz_12c_Amount = value
				Me.SendPropertyChanged("goz_12c_Amount")
			End If
			
		End Set
		
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_goz_12d_Amount", DbType:="Decimal(18,2)")>  _
	Public Property goz_12d_Amount() As Global.System.Nullable(Of Decimal)
		Get
			Return Me._goz_12d_Amount
		End Get		
		Set
			
			If (Me._goz_12d_Amount.Equals(value) = false) Then 
				Me.SendPropertyChanging
				Me._goz_12d_Amount = value
				Me.SendPropertyChanged("goz_12d_Amount")
			End If
			
		End Set
		
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_goz_12f_Amount", DbType:="Decimal(18,2)")>  _
	Public Property goz_12f_Amount() As Global.System.Nullable(Of Decimal)
		Get
			Return Me._goz_12f_Amount
		End Get		
		Set
			
			If (Me._goz_12f_Amount.Equals(value) = false) Then 
				Me.SendPropertyChanging
				Me._goz_12f_Amount = value
				Me.SendPropertyChanged("goz_12f_Amount")
			End If
			
		End Set
		
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_goz_12g_Amount", DbType:="Decimal(18,2)")>  _
	Public Property goz_12g_Amount() As Global.System.Nullable(Of Decimal)
		Get
			Return Me._goz_12g_Amount
		End Get		
		Set
			
			If (Me._goz_12g_Amount.Equals(value) = false) Then 
				Me.SendPropertyChanging
				Me._goz_12g_Amount = value
				Me.SendPropertyChanged("goz_12g_Amount")
			End If
			
		End Set
		
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_goz_12h_Amount", DbType:="Decimal(18,2)")>  _
	Public Property goz_12h_Amount() As Global.System.Nullable(Of Decimal)
		Get
			Return Me._goz_12h_Amount
		End Get		
		Set
			
			If (Me._goz_12h_Amount.Equals(value) = false) Then 
				Me.SendPropertyChanging
				Me._goz_12h_Amount = value
				Me.SendPropertyChanged("goz_12h_Amount")
			End If
			
		End Set
		
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_goz_12j_Amount", DbType:="Decimal(18,2)")>  _
	Public Property goz_12j_Amount() As Global.System.Nullable(Of Decimal)
		Get
			Return Me._goz_12j_Amount
		End Get		
		Set
			
			If (Me._goz_12j_Amount.Equals(value) = false) Then 
				Me.SendPropertyChanging
				Me._goz_12j_Amount = value
				Me.SendPropertyChanged("goz_12j_Amount")
			End If
			
		End Set
		
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_goz_12K_Amount", DbType:="Decimal(18,2)")>  _
	Public Property goz_12K_Amount() As Global.System.Nullable(Of Decimal)
		Get
			Return Me._goz_12K_Amount
		End Get		
		Set
			
			If (Me._goz_12K_Amount.Equals(value) = false) Then 
				Me.SendPropertyChanging
				Me._goz_12K_Amount = value
				Me.SendPropertyChanged("goz_12K_Amount")
			End If
			
		End Set
		
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_goz_14_Amount1", DbType:="Decimal(18,2)")>  _
	Public Property goz_14_Amount1() As Global.System.Nullable(Of Decimal)
		Get
			Return Me._goz_14_Amount1
		End Get		
		Set
			
			If (Me._goz_14_Amount1.Equals(value) = false) Then 
				Me.SendPropertyChanging
				Me._goz_14_Amount1 = value
				Me.SendPropertyChanged("goz_14_Amount1")
			End If
			
		End Set
		
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_goz_14_Amount2", DbType:="Decimal(18,2)")>  _
	Public Property goz_14_Amount2() As Global.System.Nullable(Of Decimal)
		Get
			Return Me._goz_14_Amount2
		End Get		
		Set
			
			If (Me._goz_14_Amount2.Equals(value) = false) Then 
				Me.SendPropertyChanging
				Me._goz_14_Amount2 = value
				Me.SendPropertyChanged("goz_14_Amount2")
			End If
			
		End Set
		
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_goz_14_Amount3", DbType:="Decimal(18,2)")>  _
	Public Property goz_14_Amount3() As Global.System.Nullable(Of Decimal)
		Get
			Return Me._goz_14_Amount3
		End Get		
		Set
			
			If (Me._goz_14_Amount3.Equals(value) = false) Then 
				Me.SendPropertyChanging
				Me._goz_14_Amount3 = value
				Me.SendPropertyChanged("goz_14_Amount3")
			End If
			
		End Set
		
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_goz_14_Amount4", DbType:="Decimal(18,2)")>  _
	Public Property goz_14_Amount4() As Global.System.Nullable(Of Decimal)
		Get
			Return Me._goz_14_Amount4
		End Get		
		Set
			
			If (Me._goz_14_Amount4.Equals(value) = false) Then 
				Me.SendPropertyChanging
				Me._goz_14_Amount4 = value
				Me.SendPropertyChanged("goz_14_Amount4")
			End If
			
		End Set
		
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_goz_12f_Code", DbType:="NVarChar(2)")>  _
	Public Property goz_12f_Code() As String
		Get
			Return Me._goz_12f_Code
		End Get		
		Set
			
			If (String.Equals(Me._goz_12f_Code, value) = false) Then 
				Me.SendPropertyChanging
				Me._goz_12f_Code = value
				Me.SendPropertyChanged("goz_12f_Code")
			End If
			
		End Set
		
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_goz_12g_Code", DbType:="NVarChar(2)")>  _
	Public Property goz_12g_Code() As String
		Get
			Return Me._goz_12g_Code
		End Get		
		Set
			
			If (String.Equals(Me._goz_12g_Code, value) = false) Then 
				Me.SendPropertyChanging
				Me._goz_12g_Code = value
				Me.SendPropertyChanged("goz_12g_Code")
			End If
			
		End Set
		
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_goz_12h_Code", DbType:="NVarChar(2)")>  _
	Public Property goz_12h_Code() As String
		Get
			Return Me._goz_12h_Code
		End Get		
		Set
			
			If (String.Equals(Me._goz_12h_Code, value) = false) Then 
				Me.SendPropertyChanging
				Me._goz_12h_Code = value
				Me.SendPropertyChanged("goz_12h_Code")
			End If
			
		End Set
		
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_goz_12j_Code", DbType:="NVarChar(2)")>  _
	Public Property goz_12j_Code() As String
		Get
			Return Me._goz_12j_Code
		End Get		
		Set
			
			If (String.Equals(Me._goz_12j_Code, value) = false) Then 
				Me.SendPropertyChanging
				Me._goz_12j_Code = value
				Me.SendPropertyChanged("goz_12j_Code")
			End If
			
		End Set
		
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_goz_13p_ST_3b", DbType:="NVarChar(12)")>  _
	Public Property goz_13p_ST_3b() As String
		Get
			Return Me._goz_13p_ST_3b
		End Get		
		Set
			
			If (String.Equals(Me._goz_13p_ST_3b, value) = false) Then 
				Me.SendPropertyChanging
				Me._goz_13p_ST_3b = value
				Me.SendPropertyChanged("goz_13p_ST_3b")
			End If
			
		End Set
		
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_goz_13r_3b", DbType:="NVarChar(12)")>  _
	Public Property goz_13r_3b() As String
		Get
			Return Me._goz_13r_3b
		End Get		
		Set
			
			If (String.Equals(Me._goz_13r_3b, value) = false) Then 
				Me.SendPropertyChanging
				Me._goz_13r_3b = value
				Me.SendPropertyChanged("goz_13r_3b")
			End If
			
		End Set
		
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_goz_13s_3b", DbType:="NVarChar(12)")>  _
	Public Property goz_13s_3b() As String
		Get
			Return Me._goz_13s_3b
		End Get		
		Set
			
			If (String.Equals(Me._goz_13s_3b, value) = false) Then 
				Me.SendPropertyChanging
				Me._goz_13s_3b = value
				Me.SendPropertyChanged("goz_13s_3b")
			End If
			
		End Set
		
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_goz_13t_3b", DbType:="NVarChar(12)")>  _
	Public Property goz_13t_3b() As String
		Get
			Return Me._goz_13t_3b
		End Get		
		Set
			
			If (String.Equals(Me._goz_13t_3b, value) = false) Then 
				Me.SendPropertyChanging
				Me._goz_13t_3b = value
				Me.SendPropertyChanged("goz_13t_3b")
			End If
			
		End Set
		
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_goz_205", DbType:="Bit NOT NULL")>  _
	Public Property goz_205() As Boolean
		Get
			Return Me._goz_205
		End Get		
		Set
			
			If ((Me._goz_205 = value)  _
						= false) Then 
				Me.SendPropertyChanging
				Me._goz_205 = value
				Me.SendPropertyChanged("goz_205")
			End If
			
		End Set
		
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_goz_401k", DbType:="Bit NOT NULL")>  _
	Public Property goz_401k() As Boolean
		Get
			Return Me._goz_401k
		End Get		
		Set
			
			If ((Me._goz_401k = value)  _
						= false) Then 
				Me.SendPropertyChanging
				Me._goz_401k = value
				Me.SendPropertyChanged("goz_401k")
			End If
			
		End Set
		
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_goz_457", DbType:="Bit NOT NULL")>  _
	Public Property goz_457() As Boolean
		Get
			Return Me._goz_457
		End Get		
		Set
			
			If ((Me._goz_457 = value)  _
						= false) Then 
				Me.SendPropertyChanging
				Me._goz_457 = value
				Me.SendPropertyChanged("goz_457")
			End If
			
		End Set
		
	End Property
	
	<Global.System.Data.Linq.Mapping.AssociationAttribute(Name:="EmployeeID", Storage:="_PR_EmployeeInfo", ThisKey:="EmpID,EmpID,EmpID,EmpID", OtherKey:="Id,Id,Id,Id", IsForeignKey:=true)>  _
	Public Property PR_EmployeeInfo() As PR_EmployeeInfo
		Get
			Return Me._PR_EmployeeInfo.Entity
		End Get		
		Set
			Dim newValue As PR_EmployeeInfo = value
			Dim previousValue As PR_EmployeeInfo = Me._PR_EmployeeInfo.Entity
			If ((previousValue Is newValue)  _
						= false) Then
				Me.SendPropertyChanging
				If (Not (previousValue) Is Nothing) Then
					Me._PR_EmployeeInfo.Entity = Nothing
					previousValue.PR_W2Information.Remove(Me)
				End If
				Me._PR_EmployeeInfo.Entity = newValue
				If (Not (newValue) Is Nothing) Then
					newValue.PR_W2Information.Add(Me)
					Me._EmpID = newValue.Id
				Else
					Me._EmpID = Nothing
				End If
				Me.SendPropertyChanged("PR_EmployeeInfo")
			End If
			
		End Set
		
	End Property
	
	Protected Overridable Sub SendPropertyChanging()
		RaiseEvent PropertyChanging(Me, PR_W2Information.emptyChangingEventArgs)
	End Sub
	
	Protected Overridable Sub SendPropertyChanged(ByVal propertyName As String)
		RaiseEvent PropertyChanged(Me, New Global.System.ComponentModel.PropertyChangedEventArgs(propertyName))
	End Sub
	
End Class
