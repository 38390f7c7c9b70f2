Option Strict Off
Option Explicit On

Partial Public Class dsOld
    Inherits Global.System.Data.DataSet
    
    Partial Public Class OldPrintRow
        Inherits Global.System.Data.DataRow
        
        Public Property Tuki() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableOldPrint.TukiColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("値は DBNull であるため、取得できません。", e)
                End Try
            End Get
            Set
                Me(Me.tableOldPrint.TukiColumn) = value
            End Set
        End Property
        
        Public Property Hi() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableOldPrint.HiColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("値は DBNull であるため、取得できません。", e)
                End Try
            End Get
            Set
                Me(Me.tableOldPrint.HiColumn) = value
            End Set
        End Property
        
        Public Property FirstDate() As Date
            Get
                Try 
                    Return CType(Me(Me.tableOldPrint.FirstDateColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("値は DBNull であるため、取得できません。", e)
                End Try
            End Get
            Set
                Me(Me.tableOldPrint.FirstDateColumn) = value
            End Set
        End Property
        
        Public Property UndefinedDeathDateFg() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tableOldPrint.UndefinedDeathDateFgColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("値は DBNull であるため、取得できません。", e)
                End Try
            End Get
            Set
                Me(Me.tableOldPrint.UndefinedDeathDateFgColumn) = value
            End Set
        End Property
        
        Public Property HouseNo() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableOldPrint.HouseNoColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("値は DBNull であるため、取得できません。", e)
                End Try
            End Get
            Set
                Me(Me.tableOldPrint.HouseNoColumn) = value
            End Set
        End Property
        
        Public Property FamilyName() As String
            Get
                Try 
                    Return CType(Me(Me.tableOldPrint.FamilyNameColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("値は DBNull であるため、取得できません。", e)
                End Try
            End Get
            Set
                Me(Me.tableOldPrint.FamilyNameColumn) = value
            End Set
        End Property
        
        Public Property FamilyNameKana() As String
            Get
                Try 
                    Return CType(Me(Me.tableOldPrint.FamilyNameKanaColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("値は DBNull であるため、取得できません。", e)
                End Try
            End Get
            Set
                Me(Me.tableOldPrint.FamilyNameKanaColumn) = value
            End Set
        End Property
        
        Public Property DonorName() As String
            Get
                Try 
                    Return CType(Me(Me.tableOldPrint.DonorNameColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("値は DBNull であるため、取得できません。", e)
                End Try
            End Get
            Set
                Me(Me.tableOldPrint.DonorNameColumn) = value
            End Set
        End Property
        
        Public Property Zokugara() As String
            Get
                Try 
                    Return CType(Me(Me.tableOldPrint.ZokugaraColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("値は DBNull であるため、取得できません。", e)
                End Try
            End Get
            Set
                Me(Me.tableOldPrint.ZokugaraColumn) = value
            End Set
        End Property
        
        Public Property BelieverName() As String
            Get
                Try 
                    Return CType(Me(Me.tableOldPrint.BelieverNameColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("値は DBNull であるため、取得できません。", e)
                End Try
            End Get
            Set
                Me(Me.tableOldPrint.BelieverNameColumn) = value
            End Set
        End Property
        
        Public Property BelieverNameKana() As String
            Get
                Try 
                    Return CType(Me(Me.tableOldPrint.BelieverNameKanaColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("値は DBNull であるため、取得できません。", e)
                End Try
            End Get
            Set
                Me(Me.tableOldPrint.BelieverNameKanaColumn) = value
            End Set
        End Property
        
        Public Property Sex() As String
            Get
                Try 
                    Return CType(Me(Me.tableOldPrint.SexColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("値は DBNull であるため、取得できません。", e)
                End Try
            End Get
            Set
                Me(Me.tableOldPrint.SexColumn) = value
            End Set
        End Property
        
        Public Property DeathAge() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableOldPrint.DeathAgeColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("値は DBNull であるため、取得できません。", e)
                End Try
            End Get
            Set
                Me(Me.tableOldPrint.DeathAgeColumn) = value
            End Set
        End Property
        
        Public Property SectionCD() As Short
            Get
                Try 
                    Return CType(Me(Me.tableOldPrint.SectionCDColumn),Short)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("値は DBNull であるため、取得できません。", e)
                End Try
            End Get
            Set
                Me(Me.tableOldPrint.SectionCDColumn) = value
            End Set
        End Property
        
        Public Property SectionName() As String
            Get
                Try 
                    Return CType(Me(Me.tableOldPrint.SectionNameColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("値は DBNull であるため、取得できません。", e)
                End Try
            End Get
            Set
                Me(Me.tableOldPrint.SectionNameColumn) = value
            End Set
        End Property
        
        Public Property SectionNameOld() As String
            Get
                Try 
                    Return CType(Me(Me.tableOldPrint.SectionNameOldColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("値は DBNull であるため、取得できません。", e)
                End Try
            End Get
            Set
                Me(Me.tableOldPrint.SectionNameOldColumn) = value
            End Set
        End Property
        
        Public Property PostFG() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tableOldPrint.PostFGColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("値は DBNull であるため、取得できません。", e)
                End Try
            End Get
            Set
                Me(Me.tableOldPrint.PostFGColumn) = value
            End Set
        End Property
        
        Public Property TeraShubetu() As String
            Get
                Try 
                    Return CType(Me(Me.tableOldPrint.TeraShubetuColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("値は DBNull であるため、取得できません。", e)
                End Try
            End Get
            Set
                Me(Me.tableOldPrint.TeraShubetuColumn) = value
            End Set
        End Property
        
        Public Property AcreCD() As String
            Get
                Try 
                    Return CType(Me(Me.tableOldPrint.AcreCDColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("値は DBNull であるため、取得できません。", e)
                End Try
            End Get
            Set
                Me(Me.tableOldPrint.AcreCDColumn) = value
            End Set
        End Property
        
        Public Property AcreName() As String
            Get
                Try 
                    Return CType(Me(Me.tableOldPrint.AcreNameColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("値は DBNull であるため、取得できません。", e)
                End Try
            End Get
            Set
                Me(Me.tableOldPrint.AcreNameColumn) = value
            End Set
        End Property
        
        Public Property Plat() As String
            Get
                Try 
                    Return CType(Me(Me.tableOldPrint.PlatColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("値は DBNull であるため、取得できません。", e)
                End Try
            End Get
            Set
                Me(Me.tableOldPrint.PlatColumn) = value
            End Set
        End Property
        
        Public Property AcreLine() As String
            Get
                Try 
                    Return CType(Me(Me.tableOldPrint.AcreLineColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("値は DBNull であるため、取得できません。", e)
                End Try
            End Get
            Set
                Me(Me.tableOldPrint.AcreLineColumn) = value
            End Set
        End Property
        
        Public Property AcreNo() As String
            Get
                Try 
                    Return CType(Me(Me.tableOldPrint.AcreNoColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("値は DBNull であるため、取得できません。", e)
                End Try
            End Get
            Set
                Me(Me.tableOldPrint.AcreNoColumn) = value
            End Set
        End Property
        
        Public Property CharnelSpace() As String
            Get
                Try 
                    Return CType(Me(Me.tableOldPrint.CharnelSpaceColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("値は DBNull であるため、取得できません。", e)
                End Try
            End Get
            Set
                Me(Me.tableOldPrint.CharnelSpaceColumn) = value
            End Set
        End Property
        
        Public Property CharnelDate() As Date
            Get
                Try 
                    Return CType(Me(Me.tableOldPrint.CharnelDateColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("値は DBNull であるため、取得できません。", e)
                End Try
            End Get
            Set
                Me(Me.tableOldPrint.CharnelDateColumn) = value
            End Set
        End Property
        
        Public Property Ever() As String
            Get
                Try 
                    Return CType(Me(Me.tableOldPrint.EverColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("値は DBNull であるため、取得できません。", e)
                End Try
            End Get
            Set
                Me(Me.tableOldPrint.EverColumn) = value
            End Set
        End Property
        
        Public Property SougiDate() As Date
            Get
                Try 
                    Return CType(Me(Me.tableOldPrint.SougiDateColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("値は DBNull であるため、取得できません。", e)
                End Try
            End Get
            Set
                Me(Me.tableOldPrint.SougiDateColumn) = value
            End Set
        End Property
        
        Public Property SougiPlace() As String
            Get
                Try 
                    Return CType(Me(Me.tableOldPrint.SougiPlaceColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("値は DBNull であるため、取得できません。", e)
                End Try
            End Get
            Set
                Me(Me.tableOldPrint.SougiPlaceColumn) = value
            End Set
        End Property
        
        Public Property SougiTeraName() As String
            Get
                Try 
                    Return CType(Me(Me.tableOldPrint.SougiTeraNameColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("値は DBNull であるため、取得できません。", e)
                End Try
            End Get
            Set
                Me(Me.tableOldPrint.SougiTeraNameColumn) = value
            End Set
        End Property
        
        Public Property SougiDoshi() As String
            Get
                Try 
                    Return CType(Me(Me.tableOldPrint.SougiDoshiColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("値は DBNull であるため、取得できません。", e)
                End Try
            End Get
            Set
                Me(Me.tableOldPrint.SougiDoshiColumn) = value
            End Set
        End Property
        
        Public Property SougiKiroku() As String
            Get
                Try 
                    Return CType(Me(Me.tableOldPrint.SougiKirokuColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("値は DBNull であるため、取得できません。", e)
                End Try
            End Get
            Set
                Me(Me.tableOldPrint.SougiKirokuColumn) = value
            End Set
        End Property
        
        Public Property SougiMemo() As String
            Get
                Try 
                    Return CType(Me(Me.tableOldPrint.SougiMemoColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("値は DBNull であるため、取得できません。", e)
                End Try
            End Get
            Set
                Me(Me.tableOldPrint.SougiMemoColumn) = value
            End Set
        End Property
        
        Public Property Memo1() As String
            Get
                Try 
                    Return CType(Me(Me.tableOldPrint.Memo1Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("値は DBNull であるため、取得できません。", e)
                End Try
            End Get
            Set
                Me(Me.tableOldPrint.Memo1Column) = value
            End Set
        End Property
        
        Public Property Memo2() As String
            Get
                Try 
                    Return CType(Me(Me.tableOldPrint.Memo2Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("値は DBNull であるため、取得できません。", e)
                End Try
            End Get
            Set
                Me(Me.tableOldPrint.Memo2Column) = value
            End Set
        End Property
        
        Public Property Memo3() As String
            Get
                Try 
                    Return CType(Me(Me.tableOldPrint.Memo3Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("値は DBNull であるため、取得できません。", e)
                End Try
            End Get
            Set
                Me(Me.tableOldPrint.Memo3Column) = value
            End Set
        End Property
        
        Public Property Moji1() As String
            Get
                Try 
                    Return CType(Me(Me.tableOldPrint.Moji1Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("値は DBNull であるため、取得できません。", e)
                End Try
            End Get
            Set
                Me(Me.tableOldPrint.Moji1Column) = value
            End Set
        End Property
        
        Public Property Moji2() As String
            Get
                Try 
                    Return CType(Me(Me.tableOldPrint.Moji2Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("値は DBNull であるため、取得できません。", e)
                End Try
            End Get
            Set
                Me(Me.tableOldPrint.Moji2Column) = value
            End Set
        End Property
        
        Public Property Moji3() As String
            Get
                Try 
                    Return CType(Me(Me.tableOldPrint.Moji3Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("値は DBNull であるため、取得できません。", e)
                End Try
            End Get
            Set
                Me(Me.tableOldPrint.Moji3Column) = value
            End Set
        End Property
        
        Public Property Suu1() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableOldPrint.Suu1Column),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("値は DBNull であるため、取得できません。", e)
                End Try
            End Get
            Set
                Me(Me.tableOldPrint.Suu1Column) = value
            End Set
        End Property
        
        Public Property Suu2() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableOldPrint.Suu2Column),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("値は DBNull であるため、取得できません。", e)
                End Try
            End Get
            Set
                Me(Me.tableOldPrint.Suu2Column) = value
            End Set
        End Property
        
        Public Property Suu3() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableOldPrint.Suu3Column),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("値は DBNull であるため、取得できません。", e)
                End Try
            End Get
            Set
                Me(Me.tableOldPrint.Suu3Column) = value
            End Set
        End Property
        
        Public Property Kubun1() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tableOldPrint.Kubun1Column),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("値は DBNull であるため、取得できません。", e)
                End Try
            End Get
            Set
                Me(Me.tableOldPrint.Kubun1Column) = value
            End Set
        End Property
        
        Public Property Kubun2() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tableOldPrint.Kubun2Column),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("値は DBNull であるため、取得できません。", e)
                End Try
            End Get
            Set
                Me(Me.tableOldPrint.Kubun2Column) = value
            End Set
        End Property
        
        Public Property Kubun3() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tableOldPrint.Kubun3Column),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("値は DBNull であるため、取得できません。", e)
                End Try
            End Get
            Set
                Me(Me.tableOldPrint.Kubun3Column) = value
            End Set
        End Property
        
        Public Property Kubun4() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tableOldPrint.Kubun4Column),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("値は DBNull であるため、取得できません。", e)
                End Try
            End Get
            Set
                Me(Me.tableOldPrint.Kubun4Column) = value
            End Set
        End Property
        
        Public Property Birthday() As Date
            Get
                Try 
                    Return CType(Me(Me.tableOldPrint.BirthdayColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("値は DBNull であるため、取得できません。", e)
                End Try
            End Get
            Set
                Me(Me.tableOldPrint.BirthdayColumn) = value
            End Set
        End Property
        
        Public Property PostalCode() As String
            Get
                Try 
                    Return CType(Me(Me.tableOldPrint.PostalCodeColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("値は DBNull であるため、取得できません。", e)
                End Try
            End Get
            Set
                Me(Me.tableOldPrint.PostalCodeColumn) = value
            End Set
        End Property
        
        Public Property Address1() As String
            Get
                Try 
                    Return CType(Me(Me.tableOldPrint.Address1Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("値は DBNull であるため、取得できません。", e)
                End Try
            End Get
            Set
                Me(Me.tableOldPrint.Address1Column) = value
            End Set
        End Property
        
        Public Property Address2() As String
            Get
                Try 
                    Return CType(Me(Me.tableOldPrint.Address2Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("値は DBNull であるため、取得できません。", e)
                End Try
            End Get
            Set
                Me(Me.tableOldPrint.Address2Column) = value
            End Set
        End Property
        
        Public Property Telephone() As String
            Get
                Try 
                    Return CType(Me(Me.tableOldPrint.TelephoneColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("値は DBNull であるため、取得できません。", e)
                End Try
            End Get
            Set
                Me(Me.tableOldPrint.TelephoneColumn) = value
            End Set
        End Property
        
        Public Property Fax() As String
            Get
                Try 
                    Return CType(Me(Me.tableOldPrint.FaxColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("値は DBNull であるため、取得できません。", e)
                End Try
            End Get
            Set
                Me(Me.tableOldPrint.FaxColumn) = value
            End Set
        End Property
        
    End Class
    
End Class
