' Gives typed access to the cells of one OldPrint row. Each property reads or writes a single
' column through the DataRow indexer, using the column objects held by tableOldPrint. A getter
' converts the stored object with CType. When the cell holds DBNull, that conversion throws
' InvalidCastException, which the getter rethrows as a StrongTypingException whose message says
' the value is DBNull. The IsXNull and SetXNull pairs test for DBNull or store it without going
' through a typed getter. Because of this, a caller has to check a nullable column with its
' IsXNull method before reading it.
Partial Public Class dsOld
    Inherits System.Data.DataSet
    
    Partial Public Class OldPrintRow
        Inherits System.Data.DataRow
        
        ''' <summary>
        ''' Reads and writes the PTelephone cell of this row as a String. There is no default value:
        ''' a DBNull cell makes the getter throw rather than return Nothing or an empty string.
        ''' </summary>
        Public Property PTelephone() As String
            Get
                Try 
                    ' In VB, CType of DBNull to String throws InvalidCastException. That is why a
                    ' null cell ends in the Catch block and not in a return.
                    Return CType(Me(Me.tableOldPrint.PTelephoneColumn),String)
                Catch e As System.InvalidCastException
                    ' The original InvalidCastException is kept as the InnerException. Code
                    ' catching StrongTypingException, or its base DataException, can still see the
                    ' failed conversion.
                    Throw New System.Data.StrongTypingException("値は DBNull であるため、取得できません。", e)
                End Try
            End Get
            Set
                ' The value is stored as given, with no trimming or checks here. The DataRow
                ' indexer converts it to the column's DataType and throws ArgumentException if it
                ' cannot.
                Me(Me.tableOldPrint.PTelephoneColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' Assortment follows the same read and write pattern as PTelephone. On a freshly created
        ''' row the cell holds the column's DefaultValue, which is DBNull unless one was set, so
        ''' reading it first throws.
        ''' </summary>
        Public Property Assortment() As String
            Get
                Try 
                    ' The row indexer returns the default version of the cell. During an edit
                    ' begun with BeginEdit, that is the proposed value, not the committed one.
                    Return CType(Me(Me.tableOldPrint.AssortmentColumn),String)
                Catch e As System.InvalidCastException
                    Throw New System.Data.StrongTypingException("値は DBNull であるため、取得できません。", e)
                End Try
            End Get
            Set
                Me(Me.tableOldPrint.AssortmentColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' Yagou is a plain String column accessor with the same DBNull behaviour as the properties
        ''' above.
        ''' </summary>
        Public Property Yagou() As String
            Get
                Try 
                    Return CType(Me(Me.tableOldPrint.YagouColumn),String)
                Catch e As System.InvalidCastException
                    Throw New System.Data.StrongTypingException("値は DBNull であるため、取得できません。", e)
                End Try
            End Get
            Set
                Me(Me.tableOldPrint.YagouColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' Koumoku1 is the first of fifteen Boolean flag columns with identical accessors. An unset
        ''' flag does not read as False: a DBNull cell throws, a stored True returns True, and a
        ''' stored False returns False.
        ''' </summary>
        Public Property Koumoku1() As Boolean
            Get
                Try 
                    ' CType of DBNull to Boolean throws InvalidCastException, just as the String
                    ' conversion does. The same Catch therefore covers both kinds of column.
                    Return CType(Me(Me.tableOldPrint.Koumoku1Column),Boolean)
                Catch e As System.InvalidCastException
                    Throw New System.Data.StrongTypingException("値は DBNull であるため、取得できません。", e)
                End Try
            End Get
            Set
                ' The Boolean is boxed into the row's item array. Assigning it outside an edit
                ' moves an Unchanged row to Modified, so a later adapter update sends the change.
                Me(Me.tableOldPrint.Koumoku1Column) = value
            End Set
        End Property
        
        ''' <summary>
        ''' Koumoku2 reads and writes its own column only. Flags are independent of one another, and
        ''' nothing here keeps them in step.
        ''' </summary>
        Public Property Koumoku2() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tableOldPrint.Koumoku2Column),Boolean)
                Catch e As System.InvalidCastException
                    Throw New System.Data.StrongTypingException("値は DBNull であるため、取得できません。", e)
                End Try
            End Get
            Set
                ' Each assignment through the indexer raises the owning table's ColumnChanging and
                ' ColumnChanged events. Handlers there can reject or react to the new flag value.
                Me(Me.tableOldPrint.Koumoku2Column) = value
            End Set
        End Property
        
        ''' <summary>
        ''' Koumoku3 has the same getter and setter shape as Koumoku1.
        ''' </summary>
        Public Property Koumoku3() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tableOldPrint.Koumoku3Column),Boolean)
                Catch e As System.InvalidCastException
                    Throw New System.Data.StrongTypingException("値は DBNull であるため、取得できません。", e)
                End Try
            End Get
            Set
                Me(Me.tableOldPrint.Koumoku3Column) = value
            End Set
        End Property
        
        ''' <summary>
        ''' Koumoku4 follows the same DBNull-to-StrongTypingException rule as the other flags.
        ''' </summary>
        Public Property Koumoku4() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tableOldPrint.Koumoku4Column),Boolean)
                Catch e As System.InvalidCastException
                    Throw New System.Data.StrongTypingException("値は DBNull であるため、取得できません。", e)
                End Try
            End Get
            Set
                ' If BeginEdit was called on the row, this value is held as the proposed version
                ' until EndEdit commits it or CancelEdit discards it.
                Me(Me.tableOldPrint.Koumoku4Column) = value
            End Set
        End Property
        
        ''' <summary>
        ''' Koumoku5 is a Boolean flag accessor with no fallback value.
        ''' </summary>
        Public Property Koumoku5() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tableOldPrint.Koumoku5Column),Boolean)
                Catch e As System.InvalidCastException
                    Throw New System.Data.StrongTypingException("値は DBNull であるため、取得できません。", e)
                End Try
            End Get
            Set
                Me(Me.tableOldPrint.Koumoku5Column) = value
            End Set
        End Property
        
        ''' <summary>
        ''' Koumoku6 is a Boolean flag accessor.
        ''' </summary>
        Public Property Koumoku6() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tableOldPrint.Koumoku6Column),Boolean)
                Catch e As System.InvalidCastException
                    Throw New System.Data.StrongTypingException("値は DBNull であるため、取得できません。", e)
                End Try
            End Get
            Set
                ' Writing the flag on a row that was deleted throws
                ' DeletedRowInaccessibleException from the DataRow indexer, before any value is
                ' stored.
                Me(Me.tableOldPrint.Koumoku6Column) = value
            End Set
        End Property
        
        ''' <summary>
        ''' Koumoku7 is a Boolean flag accessor.
        ''' </summary>
        Public Property Koumoku7() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tableOldPrint.Koumoku7Column),Boolean)
                Catch e As System.InvalidCastException
                    Throw New System.Data.StrongTypingException("値は DBNull であるため、取得できません。", e)
                End Try
            End Get
            Set
                Me(Me.tableOldPrint.Koumoku7Column) = value
            End Set
        End Property
        
        ''' <summary>
        ''' Koumoku8 is a Boolean flag accessor.
        ''' </summary>
        Public Property Koumoku8() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tableOldPrint.Koumoku8Column),Boolean)
                Catch e As System.InvalidCastException
                    Throw New System.Data.StrongTypingException("値は DBNull であるため、取得できません。", e)
                End Try
            End Get
            Set
                ' If the column is marked ReadOnly, the indexer throws ReadOnlyException here
                ' instead of storing the value.
                Me(Me.tableOldPrint.Koumoku8Column) = value
            End Set
        End Property
        
        ''' <summary>
        ''' Koumoku9 is a Boolean flag accessor.
        ''' </summary>
        Public Property Koumoku9() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tableOldPrint.Koumoku9Column),Boolean)
                Catch e As System.InvalidCastException
                    Throw New System.Data.StrongTypingException("値は DBNull であるため、取得できません。", e)
                End Try
            End Get
            Set
                Me(Me.tableOldPrint.Koumoku9Column) = value
            End Set
        End Property
        
        ''' <summary>
        ''' Koumoku10 is a Boolean flag accessor.
        ''' </summary>
        Public Property Koumoku10() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tableOldPrint.Koumoku10Column),Boolean)
                Catch e As System.InvalidCastException
                    Throw New System.Data.StrongTypingException("値は DBNull であるため、取得できません。", e)
                End Try
            End Get
            Set
                Me(Me.tableOldPrint.Koumoku10Column) = value
            End Set
        End Property
        
        ''' <summary>
        ''' Koumoku11 is a Boolean flag accessor.
        ''' </summary>
        Public Property Koumoku11() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tableOldPrint.Koumoku11Column),Boolean)
                Catch e As System.InvalidCastException
                    Throw New System.Data.StrongTypingException("値は DBNull であるため、取得できません。", e)
                End Try
            End Get
            Set
                Me(Me.tableOldPrint.Koumoku11Column) = value
            End Set
        End Property
        
        ''' <summary>
        ''' Koumoku12 is a Boolean flag accessor.
        ''' </summary>
        Public Property Koumoku12() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tableOldPrint.Koumoku12Column),Boolean)
                Catch e As System.InvalidCastException
                    Throw New System.Data.StrongTypingException("値は DBNull であるため、取得できません。", e)
                End Try
            End Get
            Set
                Me(Me.tableOldPrint.Koumoku12Column) = value
            End Set
        End Property
        
        ''' <summary>
        ''' Koumoku13 is a Boolean flag accessor.
        ''' </summary>
        Public Property Koumoku13() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tableOldPrint.Koumoku13Column),Boolean)
                Catch e As System.InvalidCastException
                    Throw New System.Data.StrongTypingException("値は DBNull であるため、取得できません。", e)
                End Try
            End Get
            Set
                Me(Me.tableOldPrint.Koumoku13Column) = value
            End Set
        End Property
        
        ''' <summary>
        ''' Koumoku14 is a Boolean flag accessor.
        ''' </summary>
        Public Property Koumoku14() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tableOldPrint.Koumoku14Column),Boolean)
                Catch e As System.InvalidCastException
                    Throw New System.Data.StrongTypingException("値は DBNull であるため、取得できません。", e)
                End Try
            End Get
            Set
                Me(Me.tableOldPrint.Koumoku14Column) = value
            End Set
        End Property
        
        ''' <summary>
        ''' Koumoku15 is the last of the numbered flag accessors. Its column is read and written
        ''' exactly as Koumoku1's is.
        ''' </summary>
        Public Property Koumoku15() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tableOldPrint.Koumoku15Column),Boolean)
                Catch e As System.InvalidCastException
                    Throw New System.Data.StrongTypingException("値は DBNull であるため、取得できません。", e)
                End Try
            End Get
            Set
                Me(Me.tableOldPrint.Koumoku15Column) = value
            End Set
        End Property
        
        ''' <summary>
        ''' Gappi is held as a String, so the getter does no date parsing or formatting. Whatever
        ''' text was stored is returned unchanged.
        ''' </summary>
        Public Property Gappi() As String
            Get
                Try 
                    Return CType(Me(Me.tableOldPrint.GappiColumn),String)
                Catch e As System.InvalidCastException
                    Throw New System.Data.StrongTypingException("値は DBNull であるため、取得できません。", e)
                End Try
            End Get
            Set
                Me(Me.tableOldPrint.GappiColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' Reads and writes PiColumn as a String, with the same DBNull rule as the other text
        ''' properties.
        ''' </summary>
        Public Property Pi() As String
            Get
                Try 
                    Return CType(Me(Me.tableOldPrint.PiColumn),String)
                Catch e As System.InvalidCastException
                    Throw New System.Data.StrongTypingException("値は DBNull であるため、取得できません。", e)
                End Try
            End Get
            Set
                Me(Me.tableOldPrint.PiColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' DeathAgeJP is stored in its own text column, separate from DeathAgeColumn. Setting or
        ''' clearing one leaves the other untouched.
        ''' </summary>
        Public Property DeathAgeJP() As String
            Get
                Try 
                    Return CType(Me(Me.tableOldPrint.DeathAgeJPColumn),String)
                Catch e As System.InvalidCastException
                    Throw New System.Data.StrongTypingException("値は DBNull であるため、取得できません。", e)
                End Try
            End Get
            Set
                Me(Me.tableOldPrint.DeathAgeJPColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' DeathFG is a Boolean accessor. A DBNull cell throws rather than reading as False.
        ''' </summary>
        Public Property DeathFG() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tableOldPrint.DeathFGColumn),Boolean)
                Catch e As System.InvalidCastException
                    Throw New System.Data.StrongTypingException("値は DBNull であるため、取得できません。", e)
                End Try
            End Get
            Set
                Me(Me.tableOldPrint.DeathFGColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' DataRow.IsNull checks the cell for DBNull. Calling this first is how code avoids the
        ''' exception from a typed getter on the same column.
        ''' </summary>
        Public Function IsIDNull() As Boolean
            Return Me.IsNull(Me.tableOldPrint.IDColumn)
        End Function
        
        Public Sub SetIDNull()
            ' Convert.DBNull is the same object as DBNull.Value. After this call, IsIDNull returns
            ' True. The write fails if the column disallows nulls.
            Me(Me.tableOldPrint.IDColumn) = System.Convert.DBNull
        End Sub
        
        ''' <summary>
        ''' The IsXNull and SetXNull pairs below follow the same two-line pattern as IsIDNull and
        ''' SetIDNull, one pair per column.
        ''' </summary>
        Public Function IsBuddhistNameNull() As Boolean
            Return Me.IsNull(Me.tableOldPrint.BuddhistNameColumn)
        End Function
        
        Public Sub SetBuddhistNameNull()
            Me(Me.tableOldPrint.BuddhistNameColumn) = System.Convert.DBNull
        End Sub
        
        ''' <summary>
        ''' BuddhistNameKana has its own pair. Clearing the name does not clear its kana reading,
        ''' and clearing the reading does not clear the name.
        ''' </summary>
        Public Function IsBuddhistNameKanaNull() As Boolean
            Return Me.IsNull(Me.tableOldPrint.BuddhistNameKanaColumn)
        End Function
        
        Public Sub SetBuddhistNameKanaNull()
            Me(Me.tableOldPrint.BuddhistNameKanaColumn) = System.Convert.DBNull
        End Sub
        
        ''' <summary>
        ''' Tests the TYMemo cell for DBNull.
        ''' </summary>
        Public Function IsTYMemoNull() As Boolean
            Return Me.IsNull(Me.tableOldPrint.TYMemoColumn)
        End Function
        
        Public Sub SetTYMemoNull()
            Me(Me.tableOldPrint.TYMemoColumn) = System.Convert.DBNull
        End Sub
        
        ''' <summary>
        ''' For a flag column such as TYFg, this test is the only way to tell an unset value from
        ''' False without catching an exception.
        ''' </summary>
        Public Function IsTYFgNull() As Boolean
            Return Me.IsNull(Me.tableOldPrint.TYFgColumn)
        End Function
        
        Public Sub SetTYFgNull()
            Me(Me.tableOldPrint.TYFgColumn) = System.Convert.DBNull
        End Sub
        
        ''' <summary>
        ''' Tests whether DeathDate holds DBNull.
        ''' </summary>
        Public Function IsDeathDateNull() As Boolean
            Return Me.IsNull(Me.tableOldPrint.DeathDateColumn)
        End Function
        
        ''' <summary>
        ''' Clearing DeathDate stores DBNull. This also raises the table's column change events,
        ''' like any other indexer write.
        ''' </summary>
        Public Sub SetDeathDateNull()
            Me(Me.tableOldPrint.DeathDateColumn) = System.Convert.DBNull
        End Sub
        
        ''' <summary>
        ''' JapanYear, Seireki, Tuki and Hi each have their own pair. Clearing one does not clear
        ''' the others.
        ''' </summary>
        Public Function IsJapanYearNull() As Boolean
            Return Me.IsNull(Me.tableOldPrint.JapanYearColumn)
        End Function
        
        Public Sub SetJapanYearNull()
            Me(Me.tableOldPrint.JapanYearColumn) = System.Convert.DBNull
        End Sub
        
        Public Function IsSeirekiNull() As Boolean
            Return Me.IsNull(Me.tableOldPrint.SeirekiColumn)
        End Function
        
        Public Sub SetSeirekiNull()
            Me(Me.tableOldPrint.SeirekiColumn) = System.Convert.DBNull
        End Sub
        
        Public Function IsTukiNull() As Boolean
            Return Me.IsNull(Me.tableOldPrint.TukiColumn)
        End Function
        
        Public Sub SetTukiNull()
            Me(Me.tableOldPrint.TukiColumn) = System.Convert.DBNull
        End Sub
        
        ''' <summary>
        ''' Tests the Hi cell for DBNull.
        ''' </summary>
        Public Function IsHiNull() As Boolean
            Return Me.IsNull(Me.tableOldPrint.HiColumn)
        End Function
        
        Public Sub SetHiNull()
            Me(Me.tableOldPrint.HiColumn) = System.Convert.DBNull
        End Sub
        
        Public Function IsFirstDateNull() As Boolean
            Return Me.IsNull(Me.tableOldPrint.FirstDateColumn)
        End Function
        
        Public Sub SetFirstDateNull()
            Me(Me.tableOldPrint.FirstDateColumn) = System.Convert.DBNull
        End Sub
        
        ''' <summary>
        ''' UndefinedDeathDateFg has its own null pair. Nothing here links it to DeathDate or clears
        ''' one when the other is set.
        ''' </summary>
        Public Function IsUndefinedDeathDateFgNull() As Boolean
            Return Me.IsNull(Me.tableOldPrint.UndefinedDeathDateFgColumn)
        End Function
        
        Public Sub SetUndefinedDeathDateFgNull()
            Me(Me.tableOldPrint.UndefinedDeathDateFgColumn) = System.Convert.DBNull
        End Sub
        
        ''' <summary>
        ''' Tests the HouseNo cell for DBNull.
        ''' </summary>
        Public Function IsHouseNoNull() As Boolean
            Return Me.IsNull(Me.tableOldPrint.HouseNoColumn)
        End Function
        
        Public Sub SetHouseNoNull()
            Me(Me.tableOldPrint.HouseNoColumn) = System.Convert.DBNull
        End Sub
        
        ''' <summary>
        ''' FamilyName and FamilyNameKana are cleared independently, like the other name-and-kana
        ''' pairs.
        ''' </summary>
        Public Function IsFamilyNameNull() As Boolean
            Return Me.IsNull(Me.tableOldPrint.FamilyNameColumn)
        End Function
        
        Public Sub SetFamilyNameNull()
            Me(Me.tableOldPrint.FamilyNameColumn) = System.Convert.DBNull
        End Sub
        
        Public Function IsFamilyNameKanaNull() As Boolean
            Return Me.IsNull(Me.tableOldPrint.FamilyNameKanaColumn)
        End Function
        
        Public Sub SetFamilyNameKanaNull()
            Me(Me.tableOldPrint.FamilyNameKanaColumn) = System.Convert.DBNull
        End Sub
        
        ''' <summary>
        ''' Tests the DonorName cell for DBNull.
        ''' </summary>
        Public Function IsDonorNameNull() As Boolean
            Return Me.IsNull(Me.tableOldPrint.DonorNameColumn)
        End Function
        
        Public Sub SetDonorNameNull()
            Me(Me.tableOldPrint.DonorNameColumn) = System.Convert.DBNull
        End Sub
        
        Public Function IsZokugaraNull() As Boolean
            Return Me.IsNull(Me.tableOldPrint.ZokugaraColumn)
        End Function
        
        Public Sub SetZokugaraNull()
            Me(Me.tableOldPrint.ZokugaraColumn) = System.Convert.DBNull
        End Sub
        
        ''' <summary>
        ''' BelieverName and BelieverNameKana form another independent name and kana pair.
        ''' </summary>
        Public Function IsBelieverNameNull() As Boolean
            Return Me.IsNull(Me.tableOldPrint.BelieverNameColumn)
        End Function
        
        Public Sub SetBelieverNameNull()
            Me(Me.tableOldPrint.BelieverNameColumn) = System.Convert.DBNull
        End Sub
        
        Public Function IsBelieverNameKanaNull() As Boolean
            Return Me.IsNull(Me.tableOldPrint.BelieverNameKanaColumn)
        End Function
        
        Public Sub SetBelieverNameKanaNull()
            Me(Me.tableOldPrint.BelieverNameKanaColumn) = System.Convert.DBNull
        End Sub
        
        ''' <summary>
        ''' Tests the Sex cell for DBNull.
        ''' </summary>
        Public Function IsSexNull() As Boolean
            Return Me.IsNull(Me.tableOldPrint.SexColumn)
        End Function
        
        Public Sub SetSexNull()
            Me(Me.tableOldPrint.SexColumn) = System.Convert.DBNull
        End Sub
        
        ''' <summary>
        ''' Tests DeathAgeColumn. This is a separate column from DeathAgeJP.
        ''' </summary>
        Public Function IsDeathAgeNull() As Boolean
            Return Me.IsNull(Me.tableOldPrint.DeathAgeColumn)
        End Function
        
        Public Sub SetDeathAgeNull()
            Me(Me.tableOldPrint.DeathAgeColumn) = System.Convert.DBNull
        End Sub
        
        ''' <summary>
        ''' SectionCD, SectionName and SectionNameOld each have their own pair. Clearing the code
        ''' leaves both names in place.
        ''' </summary>
        Public Function IsSectionCDNull() As Boolean
            Return Me.IsNull(Me.tableOldPrint.SectionCDColumn)
        End Function
        
        Public Sub SetSectionCDNull()
            Me(Me.tableOldPrint.SectionCDColumn) = System.Convert.DBNull
        End Sub
        
        Public Function IsSectionNameNull() As Boolean
            Return Me.IsNull(Me.tableOldPrint.SectionNameColumn)
        End Function
        
        Public Sub SetSectionNameNull()
            Me(Me.tableOldPrint.SectionNameColumn) = System.Convert.DBNull
        End Sub
        
        Public Function IsSectionNameOldNull() As Boolean
            Return Me.IsNull(Me.tableOldPrint.SectionNameOldColumn)
        End Function
        
        Public Sub SetSectionNameOldNull()
            Me(Me.tableOldPrint.SectionNameOldColumn) = System.Convert.DBNull
        End Sub
        
        ''' <summary>
        ''' Tests the PostFG cell for DBNull.
        ''' </summary>
        Public Function IsPostFGNull() As Boolean
            Return Me.IsNull(Me.tableOldPrint.PostFGColumn)
        End Function
        
        Public Sub SetPostFGNull()
            Me(Me.tableOldPrint.PostFGColumn) = System.Convert.DBNull
        End Sub
        
        ''' <summary>
        ''' Tests the TeraShubetu cell for DBNull.
        ''' </summary>
        Public Function IsTeraShubetuNull() As Boolean
            Return Me.IsNull(Me.tableOldPrint.TeraShubetuColumn)
        End Function
        
        Public Sub SetTeraShubetuNull()
            Me(Me.tableOldPrint.TeraShubetuColumn) = System.Convert.DBNull
        End Sub
        
        ''' <summary>
        ''' AcreCD, AcreName, Plat, AcreLine and AcreNo are each tested and cleared separately.
        ''' </summary>
        Public Function IsAcreCDNull() As Boolean
            Return Me.IsNull(Me.tableOldPrint.AcreCDColumn)
        End Function
        
        Public Sub SetAcreCDNull()
            Me(Me.tableOldPrint.AcreCDColumn) = System.Convert.DBNull
        End Sub
        
        Public Function IsAcreNameNull() As Boolean
            Return Me.IsNull(Me.tableOldPrint.AcreNameColumn)
        End Function
        
        Public Sub SetAcreNameNull()
            Me(Me.tableOldPrint.AcreNameColumn) = System.Convert.DBNull
        End Sub
        
        Public Function IsPlatNull() As Boolean
            Return Me.IsNull(Me.tableOldPrint.PlatColumn)
        End Function
        
        Public Sub SetPlatNull()
            Me(Me.tableOldPrint.PlatColumn) = System.Convert.DBNull
        End Sub
        
        Public Function IsAcreLineNull() As Boolean
            Return Me.IsNull(Me.tableOldPrint.AcreLineColumn)
        End Function
        
        Public Sub SetAcreLineNull()
            Me(Me.tableOldPrint.AcreLineColumn) = System.Convert.DBNull
        End Sub
        
        Public Function IsAcreNoNull() As Boolean
            Return Me.IsNull(Me.tableOldPrint.AcreNoColumn)
        End Function
        
        Public Sub SetAcreNoNull()
            Me(Me.tableOldPrint.AcreNoColumn) = System.Convert.DBNull
        End Sub
        
        ''' <summary>
        ''' Tests the CharnelSpace cell for DBNull.
        ''' </summary>
        Public Function IsCharnelSpaceNull() As Boolean
            Return Me.IsNull(Me.tableOldPrint.CharnelSpaceColumn)
        End Function
        
        Public Sub SetCharnelSpaceNull()
            Me(Me.tableOldPrint.CharnelSpaceColumn) = System.Convert.DBNull
        End Sub
        
        ''' <summary>
        ''' Tests the CharnelDate cell for DBNull.
        ''' </summary>
        Public Function IsCharnelDateNull() As Boolean
            Return Me.IsNull(Me.tableOldPrint.CharnelDateColumn)
        End Function
        
        Public Sub SetCharnelDateNull()
            Me(Me.tableOldPrint.CharnelDateColumn) = System.Convert.DBNull
        End Sub
        
        ''' <summary>
        ''' Tests the Ever cell for DBNull.
        ''' </summary>
        Public Function IsEverNull() As Boolean
            Return Me.IsNull(Me.tableOldPrint.EverColumn)
        End Function
        
        Public Sub SetEverNull()
            Me(Me.tableOldPrint.EverColumn) = System.Convert.DBNull
        End Sub
        
        ''' <summary>
        ''' The Sougi columns (date, place, TeraName, Doshi, Kiroku, memo) each have an independent
        ''' pair.
        ''' </summary>
        Public Function IsSougiDateNull() As Boolean
            Return Me.IsNull(Me.tableOldPrint.SougiDateColumn)
        End Function
        
        Public Sub SetSougiDateNull()
            Me(Me.tableOldPrint.SougiDateColumn) = System.Convert.DBNull
        End Sub
        
        Public Function IsSougiPlaceNull() As Boolean
            Return Me.IsNull(Me.tableOldPrint.SougiPlaceColumn)
        End Function
        
        Public Sub SetSougiPlaceNull()
            Me(Me.tableOldPrint.SougiPlaceColumn) = System.Convert.DBNull
        End Sub
        
        Public Function IsSougiTeraNameNull() As Boolean
            Return Me.IsNull(Me.tableOldPrint.SougiTeraNameColumn)
        End Function
        
        Public Sub SetSougiTeraNameNull()
            Me(Me.tableOldPrint.SougiTeraNameColumn) = System.Convert.DBNull
        End Sub
        
        Public Function IsSougiDoshiNull() As Boolean
            Return Me.IsNull(Me.tableOldPrint.SougiDoshiColumn)
        End Function
        
        Public Sub SetSougiDoshiNull()
            Me(Me.tableOldPrint.SougiDoshiColumn) = System.Convert.DBNull
        End Sub
        
        Public Function IsSougiKirokuNull() As Boolean
            Return Me.IsNull(Me.tableOldPrint.SougiKirokuColumn)
        End Function
        
        Public Sub SetSougiKirokuNull()
            Me(Me.tableOldPrint.SougiKirokuColumn) = System.Convert.DBNull
        End Sub
        
        Public Function IsSougiMemoNull() As Boolean
            Return Me.IsNull(Me.tableOldPrint.SougiMemoColumn)
        End Function
        
        Public Sub SetSougiMemoNull()
            Me(Me.tableOldPrint.SougiMemoColumn) = System.Convert.DBNull
        End Sub
        
        ''' <summary>
        ''' Memo1 to Memo3, Moji1 to Moji3, Suu1 to Suu3 and Kubun1 to Kubun4 are numbered columns
        ''' handled one pair at a time. No method clears a whole group.
        ''' </summary>
        Public Function IsMemo1Null() As Boolean
            Return Me.IsNull(Me.tableOldPrint.Memo1Column)
        End Function
        
        Public Sub SetMemo1Null()
            Me(Me.tableOldPrint.Memo1Column) = System.Convert.DBNull
        End Sub
        
        Public Function IsMemo2Null() As Boolean
            Return Me.IsNull(Me.tableOldPrint.Memo2Column)
        End Function
        
        Public Sub SetMemo2Null()
            Me(Me.tableOldPrint.Memo2Column) = System.Convert.DBNull
        End Sub
        
        Public Function IsMemo3Null() As Boolean
            Return Me.IsNull(Me.tableOldPrint.Memo3Column)
        End Function
        
        Public Sub SetMemo3Null()
            Me(Me.tableOldPrint.Memo3Column) = System.Convert.DBNull
        End Sub
        
        Public Function IsMoji1Null() As Boolean
            Return Me.IsNull(Me.tableOldPrint.Moji1Column)
        End Function
        
        Public Sub SetMoji1Null()
            Me(Me.tableOldPrint.Moji1Column) = System.Convert.DBNull
        End Sub
        
        Public Function IsMoji2Null() As Boolean
            Return Me.IsNull(Me.tableOldPrint.Moji2Column)
        End Function
        
        Public Sub SetMoji2Null()
            Me(Me.tableOldPrint.Moji2Column) = System.Convert.DBNull
        End Sub
        
        Public Function IsMoji3Null() As Boolean
            Return Me.IsNull(Me.tableOldPrint.Moji3Column)
        End Function
        
        Public Sub SetMoji3Null()
            Me(Me.tableOldPrint.Moji3Column) = System.Convert.DBNull
        End Sub
        
        ''' <summary>
        ''' Tests the Suu1 cell for DBNull.
        ''' </summary>
        Public Function IsSuu1Null() As Boolean
            Return Me.IsNull(Me.tableOldPrint.Suu1Column)
        End Function
        
        Public Sub SetSuu1Null()
            Me(Me.tableOldPrint.Suu1Column) = System.Convert.DBNull
        End Sub
        
        Public Function IsSuu2Null() As Boolean
            Return Me.IsNull(Me.tableOldPrint.Suu2Column)
        End Function
        
        Public Sub SetSuu2Null()
            Me(Me.tableOldPrint.Suu2Column) = System.Convert.DBNull
        End Sub
        
        Public Function IsSuu3Null() As Boolean
            Return Me.IsNull(Me.tableOldPrint.Suu3Column)
        End Function
        
        Public Sub SetSuu3Null()
            Me(Me.tableOldPrint.Suu3Column) = System.Convert.DBNull
        End Sub
        
        ''' <summary>
        ''' Tests the Kubun1 cell for DBNull.
        ''' </summary>
        Public Function IsKubun1Null() As Boolean
            Return Me.IsNull(Me.tableOldPrint.Kubun1Column)
        End Function
        
        Public Sub SetKubun1Null()
            Me(Me.tableOldPrint.Kubun1Column) = System.Convert.DBNull
        End Sub
        
        Public Function IsKubun2Null() As Boolean
            Return Me.IsNull(Me.tableOldPrint.Kubun2Column)
        End Function
        
        Public Sub SetKubun2Null()
            Me(Me.tableOldPrint.Kubun2Column) = System.Convert.DBNull
        End Sub
        
        Public Function IsKubun3Null() As Boolean
            Return Me.IsNull(Me.tableOldPrint.Kubun3Column)
        End Function
        
        Public Sub SetKubun3Null()
            Me(Me.tableOldPrint.Kubun3Column) = System.Convert.DBNull
        End Sub
        
        Public Function IsKubun4Null() As Boolean
            Return Me.IsNull(Me.tableOldPrint.Kubun4Column)
        End Function
        
        Public Sub SetKubun4Null()
            Me(Me.tableOldPrint.Kubun4Column) = System.Convert.DBNull
        End Sub
        
        ''' <summary>
        ''' Tests the Birthday cell for DBNull.
        ''' </summary>
        Public Function IsBirthdayNull() As Boolean
            Return Me.IsNull(Me.tableOldPrint.BirthdayColumn)
        End Function
        
        Public Sub SetBirthdayNull()
            Me(Me.tableOldPrint.BirthdayColumn) = System.Convert.DBNull
        End Sub
        
        ''' <summary>
        ''' The PostalCode, Address1 and Address2 pairs clear only their own column.
        ''' </summary>
        Public Function IsPostalCodeNull() As Boolean
            Return Me.IsNull(Me.tableOldPrint.PostalCodeColumn)
        End Function
        
        Public Sub SetPostalCodeNull()
            Me(Me.tableOldPrint.PostalCodeColumn) = System.Convert.DBNull
        End Sub
        
        Public Function IsAddress1Null() As Boolean
            Return Me.IsNull(Me.tableOldPrint.Address1Column)
        End Function
        
        Public Sub SetAddress1Null()
            Me(Me.tableOldPrint.Address1Column) = System.Convert.DBNull
        End Sub
        
        Public Function IsAddress2Null() As Boolean
            Return Me.IsNull(Me.tableOldPrint.Address2Column)
        End Function
        
        Public Sub SetAddress2Null()
            Me(Me.tableOldPrint.Address2Column) = System.Convert.DBNull
        End Sub
        
        ''' <summary>
        ''' Tests TelephoneColumn, which is distinct from the PTelephoneColumn used by the
        ''' PTelephone property.
        ''' </summary>
        Public Function IsTelephoneNull() As Boolean
            Return Me.IsNull(Me.tableOldPrint.TelephoneColumn)
        End Function
        
        Public Sub SetTelephoneNull()
            Me(Me.tableOldPrint.TelephoneColumn) = System.Convert.DBNull
        End Sub
        
        ''' <summary>
        ''' Tests the Fax cell for DBNull in the same way as the other IsXNull methods.
        ''' </summary>
        Public Function IsFaxNull() As Boolean
            Return Me.IsNull(Me.tableOldPrint.FaxColumn)
        End Function
        
    End Class
    
End Class
