Option Strict Off
Option Explicit On

Partial Public Class dsOld
    Inherits Global.System.Data.DataSet
    
    Partial Public Class OldRow
        Inherits Global.System.Data.DataRow
        
        Public Property BelieverName() As String
            Get
                ' Me(column) reads the row's Default version. While an edit opened with BeginEdit
                ' is pending, that is the proposed value; otherwise it is the current value. So a
                ' getter called between BeginEdit and EndEdit returns uncommitted data, and after
                ' CancelEdit it returns the earlier value again.
                Try 
                    ' With Option Strict Off this CType is a late-bound conversion from Object. A
                    ' stored DBNull cannot become a String and raises InvalidCastException, which
                    ' the Catch below turns into a typed error. Reading an empty column therefore
                    ' never yields Nothing or an empty string.
                    Return CType(Me(Me.tableOld.BelieverNameColumn),String)
                Catch e As Global.System.InvalidCastException
                    ' Only InvalidCastException is wrapped, with a message saying the value is
                    ' DBNull and cannot be read; the original exception stays as the inner
                    ' exception. Any other failure propagates unchanged, such as reading the
                    ' current value of a row that has been deleted. Every getter in this class
                    ' follows the same pattern.
                    Throw New Global.System.Data.StrongTypingException("値は DBNull であるため、取得できません。", e)
                End Try
            End Get
            Set
                ' The value goes straight to the row's indexer, so the column's own type
                ' conversion, constraints and change events apply. This setter adds no validation
                ' of its own, and the same holds for every setter below.
                Me(Me.tableOld.BelieverNameColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' BelieverNameKana is a separate column from BelieverName, and writing one never fills in
        ''' the other. A row can therefore hold a readable BelieverName and an unset
        ''' BelieverNameKana, and reading the kana column then throws even though the name reads
        ''' fine.
        ''' </summary>
        Public Property BelieverNameKana() As String
            Get
                Try 
                    ' Nothing here derives this value from BelieverName or checks its characters.
                    ' Any String is stored and returned exactly as written, including one that
                    ' does not match the name at all.
                    Return CType(Me(Me.tableOld.BelieverNameKanaColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("値は DBNull であるため、取得できません。", e)
                End Try
            End Get
            Set
                ' When no BeginEdit is open, each assignment through the indexer is committed at
                ' once. Column constraints such as MaxLength or a unique key are checked on this
                ' line, so a violation throws here rather than at a later EndEdit. Assigning to an
                ' Unchanged row that belongs to a table also moves its RowState to Modified.
                Me(Me.tableOld.BelieverNameKanaColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' Sex is kept as free text. The getter returns the stored string unchanged and the setter
        ''' accepts any String, so nothing here limits it to a fixed set of values or normalises
        ''' case or width.
        ''' </summary>
        Public Property Sex() As String
            Get
                Try 
                    Return CType(Me(Me.tableOld.SexColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("値は DBNull であるため、取得できません。", e)
                End Try
            End Get
            Set
                ' An empty string is a real stored value and reads back as an empty string. Only a
                ' column that was never written, or that holds DBNull, makes the getter throw.
                Me(Me.tableOld.SexColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' DeathAge is its own column and nothing here computes it from Birthday or any other date
        ''' column. Changing Birthday, CharnelDate or SougiDate leaves the stored age exactly as it
        ''' was.
        ''' </summary>
        Public Property DeathAge() As Integer
            Get
                Try 
                    ' An empty age column throws here instead of reading as 0. A stored 0 and a
                    ' missing age are therefore distinguishable only by catching the exception.
                    Return CType(Me(Me.tableOld.DeathAgeColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    ' Because only InvalidCastException is caught, an OverflowException from this
                    ' late-bound Integer conversion would pass through unwrapped, as it would for
                    ' every Integer getter in this class.
                    Throw New Global.System.Data.StrongTypingException("値は DBNull であるため、取得できません。", e)
                End Try
            End Get
            Set
                ' No range check is made, so a negative or very large age is written as given.
                Me(Me.tableOld.DeathAgeColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' The code is returned as a Short, so it can only hold values from -32768 to 32767.
        ''' Callers that widen it to Integer before comparing get the same number back.
        ''' </summary>
        Public Property SectionCD() As Short
            Get
                Try 
                    ' The value is cast to Short, so callers get a 16-bit code. For example, a
                    ' stored 12 comes back as 12S, and DBNull throws like the other getters.
                    Return CType(Me(Me.tableOld.SectionCDColumn),Short)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("値は DBNull であるため、取得できません。", e)
                End Try
            End Get
            Set
                ' Writing the code does not touch SectionName or SectionNameOld. The caller must
                ' update the name columns to keep them matching the code.
                Me(Me.tableOld.SectionCDColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' SectionName is a plain text column with no link to SectionCD. It therefore reads
        ''' successfully whenever text was written, even if SectionCD is still unset and throws on
        ''' read.
        ''' </summary>
        Public Property SectionName() As String
            Get
                Try 
                    Return CType(Me(Me.tableOld.SectionNameColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("値は DBNull であるため、取得できません。", e)
                End Try
            End Get
            Set
                Me(Me.tableOld.SectionNameColumn) = value
            End Set
        End Property
        
        Public Property SectionNameOld() As String
            Get
                Try 
                    ' This value is independent of SectionName; neither property reads or writes
                    ' the other.
                    Return CType(Me(Me.tableOld.SectionNameOldColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("値は DBNull であるため、取得できません。", e)
                End Try
            End Get
            Set
                Me(Me.tableOld.SectionNameOldColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' PostFG stores a single Boolean with no other column depending on it in this class. Its
        ''' value only changes through this setter.
        ''' </summary>
        Public Property PostFG() As Boolean
            Get
                Try 
                    ' A Boolean getter never maps DBNull to False. An unset flag throws, so a
                    ' True/False test on a fresh row fails until a value is written.
                    Return CType(Me(Me.tableOld.PostFGColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("値は DBNull であるため、取得できません。", e)
                End Try
            End Get
            Set
                ' Writing False is a real value: after it the getter returns False instead of
                ' throwing. Assigning False explicitly is therefore how a new row gets a readable
                ' cleared flag.
                Me(Me.tableOld.PostFGColumn) = value
            End Set
        End Property
        
        Public Property AcreCD() As String
            Get
                Try 
                    Return CType(Me(Me.tableOld.AcreCDColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("値は DBNull であるため、取得できません。", e)
                End Try
            End Get
            Set
                ' Writing the plot code does not change AcreName, Plat, AcreLine or AcreNo. Each
                ' is its own column and must be kept consistent by the caller.
                Me(Me.tableOld.AcreCDColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' AcreName is text held beside AcreCD. Both are read and written independently, so a name
        ''' can be present while the code is unset, or the reverse.
        ''' </summary>
        Public Property AcreName() As String
            Get
                Try 
                    Return CType(Me(Me.tableOld.AcreNameColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("値は DBNull であるため、取得できません。", e)
                End Try
            End Get
            Set
                Me(Me.tableOld.AcreNameColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' Plat, AcreLine and AcreNo are Strings even where they hold numbers. Text ordering
        ''' compares characters, so "10" sorts before "9", and "07" and "7" are different values.
        ''' Callers that need numeric order or matching must convert first.
        ''' </summary>
        Public Property Plat() As String
            Get
                Try 
                    Return CType(Me(Me.tableOld.PlatColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("値は DBNull であるため、取得できません。", e)
                End Try
            End Get
            Set
                Me(Me.tableOld.PlatColumn) = value
            End Set
        End Property
        
        Public Property AcreLine() As String
            Get
                Try 
                    Return CType(Me(Me.tableOld.AcreLineColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("値は DBNull であるため、取得できません。", e)
                End Try
            End Get
            Set
                Me(Me.tableOld.AcreLineColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' AcreNo is returned as text exactly as stored, with no padding or trimming. A value
        ''' written as " 5" with a leading space reads back with the space.
        ''' </summary>
        Public Property AcreNo() As String
            Get
                Try 
                    Return CType(Me(Me.tableOld.AcreNoColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("値は DBNull であるため、取得できません。", e)
                End Try
            End Get
            Set
                Me(Me.tableOld.AcreNoColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' CharnelSpace is free text with no format check on write. Whatever String is assigned is
        ''' stored and returned unchanged.
        ''' </summary>
        Public Property CharnelSpace() As String
            Get
                Try 
                    Return CType(Me(Me.tableOld.CharnelSpaceColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("値は DBNull であるため、取得できません。", e)
                End Try
            End Get
            Set
                Me(Me.tableOld.CharnelSpaceColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' Date values carry a time of day. If Now is assigned, the time is stored too, so two
        ''' readings for the same calendar day compare unequal with = when one was taken at 9:00 and
        ''' the other at 14:00, unless both are cut to .Date first.
        ''' </summary>
        Public Property CharnelDate() As Date
            Get
                Try 
                    ' DBNull throws rather than returning Date.MinValue. An unset date therefore
                    ' cannot be detected by comparing against a default value.
                    Return CType(Me(Me.tableOld.CharnelDateColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("値は DBNull であるため、取得できません。", e)
                End Try
            End Get
            Set
                ' Any Date is accepted, including Date.MinValue. Writing Date.MinValue stores an
                ' actual value, so the getter then returns it instead of throwing, and it no
                ' longer looks unset.
                Me(Me.tableOld.CharnelDateColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' EverID takes any Integer, including 0 or a negative number. Nothing here checks that the
        ''' ID matches an existing entry elsewhere.
        ''' </summary>
        Public Property EverID() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableOld.EverIDColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("値は DBNull であるため、取得できません。", e)
                End Try
            End Get
            Set
                ' Setting the ID leaves the Ever text column unchanged, and the reverse is also
                ' true. Pairs of ID and text must be written together.
                Me(Me.tableOld.EverIDColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' Ever holds text on its own column. Reading it does not consult EverID, so the two can
        ''' disagree if only one was written.
        ''' </summary>
        Public Property Ever() As String
            Get
                Try 
                    Return CType(Me(Me.tableOld.EverColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("値は DBNull であるため、取得できません。", e)
                End Try
            End Get
            Set
                Me(Me.tableOld.EverColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' TeraShubetu is returned exactly as stored. No mapping, trimming or validation happens on
        ''' read or write.
        ''' </summary>
        Public Property TeraShubetu() As String
            Get
                Try 
                    Return CType(Me(Me.tableOld.TeraShubetuColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("値は DBNull であるため、取得できません。", e)
                End Try
            End Get
            Set
                Me(Me.tableOld.TeraShubetuColumn) = value
            End Set
        End Property
        
        Public Property SougiDate() As Date
            Get
                Try 
                    ' Like the other Date columns, an unset funeral date raises
                    ' StrongTypingException on read.
                    Return CType(Me(Me.tableOld.SougiDateColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("値は DBNull であるため、取得できません。", e)
                End Try
            End Get
            Set
                ' SougiDate and CharnelDate are separate columns with no ordering rule between
                ' them. A SougiDate later than CharnelDate is stored without complaint.
                Me(Me.tableOld.SougiDateColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' SougiPlace, SougiTeraName, SougiDoshi, SougiKiroku and SougiMemo are five independent
        ''' text columns with identical read and write behaviour. None trims, limits or combines its
        ''' value with another.
        ''' </summary>
        Public Property SougiPlace() As String
            Get
                Try 
                    Return CType(Me(Me.tableOld.SougiPlaceColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("値は DBNull であるため、取得できません。", e)
                End Try
            End Get
            Set
                Me(Me.tableOld.SougiPlaceColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' SougiTeraName is not tied to TeraShubetu or any other column here. Setting one leaves
        ''' the others as they were.
        ''' </summary>
        Public Property SougiTeraName() As String
            Get
                Try 
                    Return CType(Me(Me.tableOld.SougiTeraNameColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("値は DBNull であるため、取得できません。", e)
                End Try
            End Get
            Set
                Me(Me.tableOld.SougiTeraNameColumn) = value
            End Set
        End Property
        
        Public Property SougiDoshi() As String
            Get
                Try 
                    Return CType(Me(Me.tableOld.SougiDoshiColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("値は DBNull であるため、取得できません。", e)
                End Try
            End Get
            Set
                Me(Me.tableOld.SougiDoshiColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' Each of these text columns is unset until written. Code that builds a summary from
        ''' several of them must handle each getter's exception separately, since one unset column
        ''' stops the read even when the rest hold text.
        ''' </summary>
        Public Property SougiKiroku() As String
            Get
                Try 
                    Return CType(Me(Me.tableOld.SougiKirokuColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("値は DBNull であるため、取得できません。", e)
                End Try
            End Get
            Set
                Me(Me.tableOld.SougiKirokuColumn) = value
            End Set
        End Property
        
        Public Property SougiMemo() As String
            Get
                Try 
                    Return CType(Me(Me.tableOld.SougiMemoColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("値は DBNull であるため、取得できません。", e)
                End Try
            End Get
            Set
                Me(Me.tableOld.SougiMemoColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' Memo1, Memo2 and Memo3 are separate columns and nothing requires them to be filled in
        ''' order. Memo3 can hold text while Memo1 is unset, and reading Memo1 then throws.
        ''' </summary>
        Public Property Memo1() As String
            Get
                Try 
                    Return CType(Me(Me.tableOld.Memo1Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("値は DBNull であるため、取得できません。", e)
                End Try
            End Get
            Set
                Me(Me.tableOld.Memo1Column) = value
            End Set
        End Property
        
        ''' <summary>
        ''' Writing Memo2 does not move or copy text between the memo columns. Each setter touches
        ''' only its own column.
        ''' </summary>
        Public Property Memo2() As String
            Get
                Try 
                    Return CType(Me(Me.tableOld.Memo2Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("値は DBNull であるため、取得できません。", e)
                End Try
            End Get
            Set
                Me(Me.tableOld.Memo2Column) = value
            End Set
        End Property
        
        Public Property Memo3() As String
            Get
                Try 
                    Return CType(Me(Me.tableOld.Memo3Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("値は DBNull であるため、取得できません。", e)
                End Try
            End Get
            Set
                Me(Me.tableOld.Memo3Column) = value
            End Set
        End Property
        
        Public Property Moji1() As String
            Get
                Try 
                    ' The text free fields throw on DBNull, so an empty string must be stored
                    ' explicitly if callers expect a readable blank.
                    Return CType(Me(Me.tableOld.Moji1Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("値は DBNull であるため、取得できません。", e)
                End Try
            End Get
            Set
                Me(Me.tableOld.Moji1Column) = value
            End Set
        End Property
        
        ''' <summary>
        ''' Moji2 behaves exactly like Moji1: independent storage, no length or content check beyond
        ''' what the column itself enforces.
        ''' </summary>
        Public Property Moji2() As String
            Get
                Try 
                    Return CType(Me(Me.tableOld.Moji2Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("値は DBNull であるため、取得できません。", e)
                End Try
            End Get
            Set
                Me(Me.tableOld.Moji2Column) = value
            End Set
        End Property
        
        ''' <summary>
        ''' Moji3 is the last of the three text free fields. Like the others, it is unset on a new
        ''' row until a value, even an empty string, is assigned.
        ''' </summary>
        Public Property Moji3() As String
            Get
                Try 
                    Return CType(Me(Me.tableOld.Moji3Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("値は DBNull であるため、取得できません。", e)
                End Try
            End Get
            Set
                Me(Me.tableOld.Moji3Column) = value
            End Set
        End Property
        
        Public Property Suu1() As Integer
            Get
                Try 
                    ' Numeric free fields read DBNull as an error, not as 0. Any Integer value is
                    ' accepted on write.
                    Return CType(Me(Me.tableOld.Suu1Column),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("値は DBNull であるため、取得できません。", e)
                End Try
            End Get
            Set
                Me(Me.tableOld.Suu1Column) = value
            End Set
        End Property
        
        ''' <summary>
        ''' Suu2 stores an Integer independently of Suu1 and Suu3. No sum or relation between the
        ''' three is maintained here.
        ''' </summary>
        Public Property Suu2() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableOld.Suu2Column),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("値は DBNull であるため、取得できません。", e)
                End Try
            End Get
            Set
                Me(Me.tableOld.Suu2Column) = value
            End Set
        End Property
        
        ''' <summary>
        ''' Suu3 follows the same rules as Suu1: any Integer is written as given, and an unset value
        ''' throws on read.
        ''' </summary>
        Public Property Suu3() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableOld.Suu3Column),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("値は DBNull であるため、取得できません。", e)
                End Try
            End Get
            Set
                Me(Me.tableOld.Suu3Column) = value
            End Set
        End Property
        
        Public Property Kubun1() As Boolean
            Get
                Try 
                    ' The general-purpose flags behave like the other Booleans: they must be
                    ' written before they can be read.
                    Return CType(Me(Me.tableOld.Kubun1Column),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("値は DBNull であるため、取得できません。", e)
                End Try
            End Get
            Set
                Me(Me.tableOld.Kubun1Column) = value
            End Set
        End Property
        
        ''' <summary>
        ''' Kubun2 is a separate Boolean column. Setting Kubun1 to True does not clear or set it.
        ''' </summary>
        Public Property Kubun2() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tableOld.Kubun2Column),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("値は DBNull であるため、取得できません。", e)
                End Try
            End Get
            Set
                Me(Me.tableOld.Kubun2Column) = value
            End Set
        End Property
        
        ''' <summary>
        ''' Kubun3 has the same unset-until-written rule as the other flags. A loop that reads
        ''' Kubun1 to Kubun4 on a new row fails at the first one not yet assigned.
        ''' </summary>
        Public Property Kubun3() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tableOld.Kubun3Column),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("値は DBNull であるため、取得できません。", e)
                End Try
            End Get
            Set
                Me(Me.tableOld.Kubun3Column) = value
            End Set
        End Property
        
        ''' <summary>
        ''' Kubun4 is stored and read on its own; there is no mutual exclusion among the four flags.
        ''' </summary>
        Public Property Kubun4() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tableOld.Kubun4Column),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("値は DBNull であるため、取得できません。", e)
                End Try
            End Get
            Set
                Me(Me.tableOld.Kubun4Column) = value
            End Set
        End Property
        
        Public Property Birthday() As Date
            Get
                Try 
                    ' The birth date is held in several separate columns: this Date, the numeric
                    ' year, month and day below, and the Japanese-era year and text. No setter
                    ' here updates any of the others, so writing one leaves the rest stale unless
                    ' the caller writes them all.
                    Return CType(Me(Me.tableOld.BirthdayColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("値は DBNull であるため、取得できません。", e)
                End Try
            End Get
            Set
                Me(Me.tableOld.BirthdayColumn) = value
            End Set
        End Property
        
        Public Property BirthNen() As Integer
            Get
                Try 
                    ' This year, BirthTuki and BirthHi are plain Integers with no range check. A
                    ' month of 13 or a day of 0 is stored as given and is not reconciled with
                    ' Birthday.
                    Return CType(Me(Me.tableOld.BirthNenColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("値は DBNull であるため、取得できません。", e)
                End Try
            End Get
            Set
                Me(Me.tableOld.BirthNenColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' BirthTuki is not derived from Birthday. For example, if Birthday is set to a date in
        ''' March while BirthTuki holds 5, BirthTuki still reads 5 until it is written too.
        ''' </summary>
        Public Property BirthTuki() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableOld.BirthTukiColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("値は DBNull であるため、取得できません。", e)
                End Try
            End Get
            Set
                Me(Me.tableOld.BirthTukiColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' BirthHi keeps its own value as well. A day of 31 can be stored beside a BirthTuki of 2
        ''' because no date check combines them.
        ''' </summary>
        Public Property BirthHi() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableOld.BirthHiColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("値は DBNull であるため、取得できません。", e)
                End Try
            End Get
            Set
                Me(Me.tableOld.BirthHiColumn) = value
            End Set
        End Property
        
        Public Property BirthJapanYear() As Integer
            Get
                Try 
                    ' This is stored separately from BirthWareki. Changing the numeric era year
                    ' does not rewrite the era text.
                    Return CType(Me(Me.tableOld.BirthJapanYearColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("値は DBNull であるため、取得できません。", e)
                End Try
            End Get
            Set
                Me(Me.tableOld.BirthJapanYearColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' BirthWareki is free text returned as stored. It is not parsed or compared with
        ''' BirthJapanYear or Birthday, so the three can describe different dates.
        ''' </summary>
        Public Property BirthWareki() As String
            Get
                Try 
                    Return CType(Me(Me.tableOld.BirthWarekiColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("値は DBNull であるため、取得できません。", e)
                End Try
            End Get
            Set
                Me(Me.tableOld.BirthWarekiColumn) = value
            End Set
        End Property
        
        Public Property Nenki1() As Boolean
            Get
                Try 
                    ' Each anniversary flag is its own Boolean column; setting one never changes
                    ' another. Like every Boolean here, an unset flag throws on read instead of
                    ' returning False.
                    Return CType(Me(Me.tableOld.Nenki1Column),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("値は DBNull であるため、取得できません。", e)
                End Try
            End Get
            Set
                Me(Me.tableOld.Nenki1Column) = value
            End Set
        End Property
        
        ''' <summary>
        ''' Nenki3 is set and read independently of Nenki1. Setting a later flag does not imply or
        ''' clear an earlier one.
        ''' </summary>
        Public Property Nenki3() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tableOld.Nenki3Column),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("値は DBNull であるため、取得できません。", e)
                End Try
            End Get
            Set
                Me(Me.tableOld.Nenki3Column) = value
            End Set
        End Property
        
        ''' <summary>
        ''' Nenki7 follows the same rule: an unset value throws, and False must be written
        ''' explicitly to make it readable.
        ''' </summary>
        Public Property Nenki7() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tableOld.Nenki7Column),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("値は DBNull であるため、取得できません。", e)
                End Try
            End Get
            Set
                Me(Me.tableOld.Nenki7Column) = value
            End Set
        End Property
        
        ''' <summary>
        ''' Nenki13 is a separate column. Code that scans the flags in order must be ready for any
        ''' one of them to be unset.
        ''' </summary>
        Public Property Nenki13() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tableOld.Nenki13Column),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("値は DBNull であるため、取得できません。", e)
                End Try
            End Get
            Set
                Me(Me.tableOld.Nenki13Column) = value
            End Set
        End Property
        
        ''' <summary>
        ''' Nenki17 has no link to Birthday, DeathAge or any date column here. Its value only
        ''' changes through this setter.
        ''' </summary>
        Public Property Nenki17() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tableOld.Nenki17Column),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("値は DBNull であるため、取得できません。", e)
                End Try
            End Get
            Set
                Me(Me.tableOld.Nenki17Column) = value
            End Set
        End Property
        
        ''' <summary>
        ''' Nenki21 is stored on its own, like the other anniversary flags.
        ''' </summary>
        Public Property Nenki21() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tableOld.Nenki21Column),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("値は DBNull であるため、取得できません。", e)
                End Try
            End Get
            Set
                Me(Me.tableOld.Nenki21Column) = value
            End Set
        End Property
        
        ''' <summary>
        ''' Nenki23 behaves exactly like the other Nenki flags, with no derived value.
        ''' </summary>
        Public Property Nenki23() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tableOld.Nenki23Column),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("値は DBNull であるため、取得できません。", e)
                End Try
            End Get
            Set
                Me(Me.tableOld.Nenki23Column) = value
            End Set
        End Property
        
        ''' <summary>
        ''' Nenki25 is written and read independently of the rest.
        ''' </summary>
        Public Property Nenki25() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tableOld.Nenki25Column),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("値は DBNull であるため、取得できません。", e)
                End Try
            End Get
            Set
                Me(Me.tableOld.Nenki25Column) = value
            End Set
        End Property
        
        ''' <summary>
        ''' Nenki27 is the last flag defined in this class. Like the others, it throws on read until
        ''' a True or False has been assigned.
        ''' </summary>
        Public Property Nenki27() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tableOld.Nenki27Column),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("値は DBNull であるため、取得できません。", e)
                End Try
            End Get
            Set
                Me(Me.tableOld.Nenki27Column) = value
            End Set
        End Property
        
    End Class
    
End Class
