' Gives typed access to the cells of one data row, keyed by column objects taken from the row's
' tableOld table. Each value property reads its cell through the DataRow indexer and casts it to
' Boolean, String or Integer. When the cast fails, the property rethrows the InvalidCastException
' as a StrongTypingException. The setters write back through the same indexer. Matched Is…Null and
' Set…Null pairs test a cell for DBNull or store DBNull in it. None of these members keeps any
' state of its own, so every read and write goes straight to the underlying DataRow.
Partial Public Class dsOld
    Inherits System.Data.DataSet

    Partial Public Class OldRow
        Inherits System.Data.DataRow

        ''' <summary>
        ''' Reads the current value of the row's Nenki31 cell and never substitutes a default. A
        ''' cell that holds DBNull makes the getter throw, so the caller has to handle the
        ''' exception.
        ''' </summary>
        Public Property Nenki31() As Boolean
            Get
                Try
                    ' CType on the boxed cell value unboxes it, so a stored True comes back as
                    ' True. DBNull.Value has no conversion to Boolean, which raises the
                    ' InvalidCastException that the Catch below depends on.
                    Return CType(Me(Me.tableOld.Nenki31Column), Boolean)
                Catch e As InvalidCastException
                    ' The message reads "The value cannot be retrieved because it is DBNull." It
                    ' is used for every InvalidCastException that reaches here, whatever caused
                    ' it. The original exception is kept as InnerException.
                    Throw New System.Data.StrongTypingException("値は DBNull であるため、取得できません。", e)
                End Try
            End Get
            Set(ByVal Value As Boolean)
                ' Assigning through the DataRow indexer raises ColumnChanging and ColumnChanged
                ' and moves an Unchanged row to Modified. A Boolean argument is always True or
                ' False, so this setter can never store DBNull.
                Me(Me.tableOld.Nenki31Column) = Value
            End Set
        End Property

        ''' <summary>
        ''' Each Nenki property reads and writes only its own column. Setting Nenki33 leaves Nenki31
        ''' and the others untouched, and nothing in this class keeps them consistent with each
        ''' other.
        ''' </summary>
        Public Property Nenki33() As Boolean
            Get
                Try
                    Return CType(Me(Me.tableOld.Nenki33Column), Boolean)
                Catch e As InvalidCastException
                    Throw New System.Data.StrongTypingException("値は DBNull であるため、取得できません。", e)
                End Try
            End Get
            Set(ByVal Value As Boolean)
                Me(Me.tableOld.Nenki33Column) = Value
            End Set
        End Property

        Public Property Nenki37() As Boolean
            Get
                Try
                    ' On a row whose RowState is Deleted, the indexer throws
                    ' DeletedRowInaccessibleException. That exception is not an
                    ' InvalidCastException, so it passes through this Catch unwrapped.
                    Return CType(Me(Me.tableOld.Nenki37Column), Boolean)
                Catch e As InvalidCastException
                    Throw New System.Data.StrongTypingException("値は DBNull であるため、取得できません。", e)
                End Try
            End Get
            Set(ByVal Value As Boolean)
                ' Between BeginEdit and EndEdit, this assignment goes into the row's proposed
                ' version. CancelEdit discards it, and the getter reads the proposed value until
                ' the edit ends.
                Me(Me.tableOld.Nenki37Column) = Value
            End Set
        End Property

        Public Property Nenki40() As Boolean
            Get
                Try
                    Return CType(Me(Me.tableOld.Nenki40Column), Boolean)
                Catch e As InvalidCastException
                    Throw New System.Data.StrongTypingException("値は DBNull であるため、取得できません。", e)
                End Try
            End Get
            Set(ByVal Value As Boolean)
                Me(Me.tableOld.Nenki40Column) = Value
            End Set
        End Property

        Public Property Nenki43() As Boolean
            Get
                Try
                    ' Indexing by the DataColumn object skips a lookup by column name. A column
                    ' object taken from a different table would make the indexer throw
                    ' ArgumentException.
                    Return CType(Me(Me.tableOld.Nenki43Column), Boolean)
                Catch e As InvalidCastException
                    Throw New System.Data.StrongTypingException("値は DBNull であるため、取得できません。", e)
                End Try
            End Get
            Set(ByVal Value As Boolean)
                ' Setting False does not clear the flag to an unknown state. False is stored as a
                ' real value, and the getter will return False instead of throwing.
                Me(Me.tableOld.Nenki43Column) = Value
            End Set
        End Property

        Public Property Nenki47() As Boolean
            Get
                Try
                    Return CType(Me(Me.tableOld.Nenki47Column), Boolean)
                Catch e As InvalidCastException
                    Throw New System.Data.StrongTypingException("値は DBNull であるため、取得できません。", e)
                End Try
            End Get
            Set(ByVal Value As Boolean)
                ' Round trip: after Nenki47 = True on a row that is not deleted, a later read
                ' returns True, because both accessors use the same column object.
                Me(Me.tableOld.Nenki47Column) = Value
            End Set
        End Property

        Public Property Nenki49() As Boolean
            Get
                Try
                    Return CType(Me(Me.tableOld.Nenki49Column), Boolean)
                Catch e As InvalidCastException
                    Throw New System.Data.StrongTypingException("値は DBNull であるため、取得できません。", e)
                End Try
            End Get
            Set(ByVal Value As Boolean)
                ' If the column is marked ReadOnly, the indexer rejects this assignment with
                ' ReadOnlyException once the row belongs to a table. The property adds no check of
                ' its own.
                Me(Me.tableOld.Nenki49Column) = Value
            End Set
        End Property

        Public Property Nenki50() As Boolean
            Get
                Try
                    Return CType(Me(Me.tableOld.Nenki50Column), Boolean)
                Catch e As InvalidCastException
                    ' Only the cast and return sit inside the Try. Errors raised while locating
                    ' the cell, such as a deleted-row access, are therefore never relabelled as a
                    ' DBNull problem.
                    Throw New System.Data.StrongTypingException("値は DBNull であるため、取得できません。", e)
                End Try
            End Get
            Set(ByVal Value As Boolean)
                Me(Me.tableOld.Nenki50Column) = Value
            End Set
        End Property

        Public Property Nenki55() As Boolean
            Get
                Try
                    Return CType(Me(Me.tableOld.Nenki55Column), Boolean)
                Catch e As InvalidCastException
                    Throw New System.Data.StrongTypingException("値は DBNull であるため、取得できません。", e)
                End Try
            End Get
            Set(ByVal Value As Boolean)
                ' ColumnChanging handlers receive this value as the proposed value and may change
                ' it before it is stored. The value read back can then differ from what was
                ' assigned.
                Me(Me.tableOld.Nenki55Column) = Value
            End Set
        End Property

        Public Property Nenki60() As Boolean
            Get
                Try
                    Return CType(Me(Me.tableOld.Nenki60Column), Boolean)
                Catch e As InvalidCastException
                    Throw New System.Data.StrongTypingException("値は DBNull であるため、取得できません。", e)
                End Try
            End Get
            Set(ByVal Value As Boolean)
                ' When the owning DataSet enforces constraints and a unique constraint covers this
                ' column, a duplicate value makes the assignment throw ConstraintException.
                Me(Me.tableOld.Nenki60Column) = Value
            End Set
        End Property

        Public Property Nenki61() As Boolean
            Get
                Try
                    Return CType(Me(Me.tableOld.Nenki61Column), Boolean)
                Catch e As InvalidCastException
                    Throw New System.Data.StrongTypingException("値は DBNull であるため、取得できません。", e)
                End Try
            End Get
            Set(ByVal Value As Boolean)
                Me(Me.tableOld.Nenki61Column) = Value
            End Set
        End Property

        Public Property Nenki66() As Boolean
            Get
                Try
                    Return CType(Me(Me.tableOld.Nenki66Column), Boolean)
                Catch e As InvalidCastException
                    Throw New System.Data.StrongTypingException("値は DBNull であるため、取得できません。", e)
                End Try
            End Get
            Set(ByVal Value As Boolean)
                Me(Me.tableOld.Nenki66Column) = Value
            End Set
        End Property

        Public Property Nenki70() As Boolean
            Get
                Try
                    Return CType(Me(Me.tableOld.Nenki70Column), Boolean)
                Catch e As InvalidCastException
                    Throw New System.Data.StrongTypingException("値は DBNull であるため、取得できません。", e)
                End Try
            End Get
            Set(ByVal Value As Boolean)
                Me(Me.tableOld.Nenki70Column) = Value
            End Set
        End Property

        Public Property Nenki75() As Boolean
            Get
                Try
                    Return CType(Me(Me.tableOld.Nenki75Column), Boolean)
                Catch e As InvalidCastException
                    Throw New System.Data.StrongTypingException("値は DBNull であるため、取得できません。", e)
                End Try
            End Get
            Set(ByVal Value As Boolean)
                Me(Me.tableOld.Nenki75Column) = Value
            End Set
        End Property

        Public Property Nenki80() As Boolean
            Get
                Try
                    Return CType(Me(Me.tableOld.Nenki80Column), Boolean)
                Catch e As InvalidCastException
                    Throw New System.Data.StrongTypingException("値は DBNull であるため、取得できません。", e)
                End Try
            End Get
            Set(ByVal Value As Boolean)
                Me(Me.tableOld.Nenki80Column) = Value
            End Set
        End Property

        Public Property Nenki90() As Boolean
            Get
                Try
                    Return CType(Me(Me.tableOld.Nenki90Column), Boolean)
                Catch e As InvalidCastException
                    Throw New System.Data.StrongTypingException("値は DBNull であるため、取得できません。", e)
                End Try
            End Get
            Set(ByVal Value As Boolean)
                Me(Me.tableOld.Nenki90Column) = Value
            End Set
        End Property

        ''' <summary>
        ''' Nenki100 is the last of the Boolean Nenki accessors. It follows the same DBNull rule:
        ''' reading an unset cell throws instead of returning False.
        ''' </summary>
        Public Property Nenki100() As Boolean
            Get
                Try
                    Return CType(Me(Me.tableOld.Nenki100Column), Boolean)
                Catch e As InvalidCastException
                    Throw New System.Data.StrongTypingException("値は DBNull であるため、取得できません。", e)
                End Try
            End Get
            Set(ByVal Value As Boolean)
                Me(Me.tableOld.Nenki100Column) = Value
            End Set
        End Property

        Public Property PostalCode() As String
            Get
                Try
                    ' An empty String is an ordinary value and is returned unchanged. Only DBNull
                    ' fails the conversion, so an empty postal code and a missing one behave
                    ' differently here.
                    Return CType(Me(Me.tableOld.PostalCodeColumn), String)
                Catch e As InvalidCastException
                    Throw New System.Data.StrongTypingException("値は DBNull であるため、取得できません。", e)
                End Try
            End Get
            Set(ByVal Value As String)
                ' If the column has a MaxLength, the DataRow indexer rejects a longer string with
                ' ArgumentException. No trimming or validation happens in the property itself.
                Me(Me.tableOld.PostalCodeColumn) = Value
            End Set
        End Property

        ''' <summary>
        ''' Address1 and Address2 are separate columns. Reading one never combines it with, or falls
        ''' back to, the other.
        ''' </summary>
        Public Property Address1() As String
            Get
                Try
                    Return CType(Me(Me.tableOld.Address1Column), String)
                Catch e As InvalidCastException
                    Throw New System.Data.StrongTypingException("値は DBNull であるため、取得できません。", e)
                End Try
            End Get
            Set(ByVal Value As String)
                Me(Me.tableOld.Address1Column) = Value
            End Set
        End Property

        Public Property Address2() As String
            Get
                Try
                    Return CType(Me(Me.tableOld.Address2Column), String)
                Catch e As InvalidCastException
                    Throw New System.Data.StrongTypingException("値は DBNull であるため、取得できません。", e)
                End Try
            End Get
            Set(ByVal Value As String)
                Me(Me.tableOld.Address2Column) = Value
            End Set
        End Property

        Public Property Telephone() As String
            Get
                Try
                    ' The value is stored as a String, so leading zeros survive. For example,
                    ' "012" reads back as "012", whereas an Integer column would hold 12.
                    Return CType(Me(Me.tableOld.TelephoneColumn), String)
                Catch e As InvalidCastException
                    Throw New System.Data.StrongTypingException("値は DBNull であるため、取得できません。", e)
                End Try
            End Get
            Set(ByVal Value As String)
                Me(Me.tableOld.TelephoneColumn) = Value
            End Set
        End Property

        Public Property Assortment() As String
            Get
                Try
                    Return CType(Me(Me.tableOld.AssortmentColumn), String)
                Catch e As InvalidCastException
                    Throw New System.Data.StrongTypingException("値は DBNull であるため、取得できません。", e)
                End Try
            End Get
            Set(ByVal Value As String)
                Me(Me.tableOld.AssortmentColumn) = Value
            End Set
        End Property

        Public Property Jyunban1() As Integer
            Get
                Try
                    ' The boxed cell value is converted to Integer, so a stored 7 returns 7.
                    ' DBNull fails the conversion and becomes a StrongTypingException, never 0.
                    Return CType(Me(Me.tableOld.Jyunban1Column), Integer)
                Catch e As InvalidCastException
                    Throw New System.Data.StrongTypingException("値は DBNull であるため、取得できません。", e)
                End Try
            End Get
            Set(ByVal Value As Integer)
                ' The Integer is boxed on assignment. If the column's DataType differs, the
                ' DataRow converts it, and it throws ArgumentException when the value cannot be
                ' stored.
                Me(Me.tableOld.Jyunban1Column) = Value
            End Set
        End Property

        Public Property TYMemo() As String
            Get
                Try
                    Return CType(Me(Me.tableOld.TYMemoColumn), String)
                Catch e As InvalidCastException
                    Throw New System.Data.StrongTypingException("値は DBNull であるため、取得できません。", e)
                End Try
            End Get
            Set(ByVal Value As String)
                Me(Me.tableOld.TYMemoColumn) = Value
            End Set
        End Property

        Public Property Bel_HouseNo() As Integer
            Get
                Try
                    ' Bel_HouseNo is a separate column from HouseNo. Clearing HouseNo through
                    ' SetHouseNoNull does not affect this value.
                    Return CType(Me(Me.tableOld.Bel_HouseNoColumn), Integer)
                Catch e As InvalidCastException
                    Throw New System.Data.StrongTypingException("値は DBNull であるため、取得できません。", e)
                End Try
            End Get
            Set(ByVal Value As Integer)
                Me(Me.tableOld.Bel_HouseNoColumn) = Value
            End Set
        End Property

        Public Property DeathFG() As Boolean
            Get
                Try
                    ' DeathFG follows the same contract as the Nenki flags: a DBNull cell throws
                    ' on read, and a write always stores True or False.
                    Return CType(Me(Me.tableOld.DeathFGColumn), Boolean)
                Catch e As InvalidCastException
                    Throw New System.Data.StrongTypingException("値は DBNull であるため、取得できません。", e)
                End Try
            End Get
            Set(ByVal Value As Boolean)
                Me(Me.tableOld.DeathFGColumn) = Value
            End Set
        End Property

        Public Property Keinen() As Integer
            Get
                Try
                    ' Keinen is read independently of DeathAge. Neither accessor derives its value
                    ' from the other, so each must be set on its own.
                    Return CType(Me(Me.tableOld.KeinenColumn), Integer)
                Catch e As InvalidCastException
                    Throw New System.Data.StrongTypingException("値は DBNull であるため、取得できません。", e)
                End Try
            End Get
            Set(ByVal Value As Integer)
                Me(Me.tableOld.KeinenColumn) = Value
            End Set
        End Property

        Public Property Bel_PostFG() As Boolean
            Get
                Try
                    ' Bel_PostFG is its own column, so its value need not match PostFG. Clearing
                    ' PostFG leaves this flag unchanged.
                    Return CType(Me(Me.tableOld.Bel_PostFGColumn), Boolean)
                Catch e As InvalidCastException
                    Throw New System.Data.StrongTypingException("値は DBNull であるため、取得できません。", e)
                End Try
            End Get
            Set(ByVal Value As Boolean)
                Me(Me.tableOld.Bel_PostFGColumn) = Value
            End Set
        End Property

        ''' <summary>
        ''' DataRow.IsNull returns True only when the cell holds DBNull. Calling it first lets
        ''' callers avoid the StrongTypingException that a typed read of a DBNull cell would raise.
        ''' </summary>
        Public Function IsBuddhistNameNull() As Boolean
            Return Me.IsNull(Me.tableOld.BuddhistNameColumn)
        End Function

        Public Sub SetBuddhistNameNull()
            ' Convert.DBNull is DBNull.Value. If the column disallows nulls, this assignment
            ' throws NoNullAllowedException, and a row in the Unchanged state becomes Modified.
            Me(Me.tableOld.BuddhistNameColumn) = System.Convert.DBNull
        End Sub

        Public Function IsBuddhistNameKanaNull() As Boolean
            Return Me.IsNull(Me.tableOld.BuddhistNameKanaColumn)
        End Function

        Public Sub SetBuddhistNameKanaNull()
            Me(Me.tableOld.BuddhistNameKanaColumn) = System.Convert.DBNull
        End Sub

        Public Function IsDeathDateNull() As Boolean
            ' Example: after SetDeathDateNull, IsDeathDateNull returns True until some value is
            ' assigned to the DeathDate column again.
            Return Me.IsNull(Me.tableOld.DeathDateColumn)
        End Function

        Public Sub SetDeathDateNull()
            ' Clearing a cell on a row that is still Added leaves it Added. The first commit then
            ' writes DBNull for this column, not an earlier value.
            Me(Me.tableOld.DeathDateColumn) = System.Convert.DBNull
        End Sub

        Public Function IsJapanYearNull() As Boolean
            Return Me.IsNull(Me.tableOld.JapanYearColumn)
        End Function

        Public Sub SetJapanYearNull()
            Me(Me.tableOld.JapanYearColumn) = System.Convert.DBNull
        End Sub

        Public Function IsSeirekiNull() As Boolean
            ' Seireki, JapanYear, Tuki and Hi are separate columns. Clearing one of them leaves
            ' the others as they were, so callers clear each one they need.
            Return Me.IsNull(Me.tableOld.SeirekiColumn)
        End Function

        Public Sub SetSeirekiNull()
            Me(Me.tableOld.SeirekiColumn) = System.Convert.DBNull
        End Sub

        Public Function IsTukiNull() As Boolean
            Return Me.IsNull(Me.tableOld.TukiColumn)
        End Function

        Public Sub SetTukiNull()
            Me(Me.tableOld.TukiColumn) = System.Convert.DBNull
        End Sub

        Public Function IsHiNull() As Boolean
            Return Me.IsNull(Me.tableOld.HiColumn)
        End Function

        Public Sub SetHiNull()
            Me(Me.tableOld.HiColumn) = System.Convert.DBNull
        End Sub

        Public Function IsUndefinedDeathDateFgNull() As Boolean
            ' Because this flag column can itself hold DBNull, it has three states: True, False
            ' and DBNull. This method is the only one here that detects the third.
            Return Me.IsNull(Me.tableOld.UndefinedDeathDateFgColumn)
        End Function

        Public Sub SetUndefinedDeathDateFgNull()
            Me(Me.tableOld.UndefinedDeathDateFgColumn) = System.Convert.DBNull
        End Sub

        Public Function IsBuddhistNameReceiptDateNull() As Boolean
            Return Me.IsNull(Me.tableOld.BuddhistNameReceiptDateColumn)
        End Function

        Public Sub SetBuddhistNameReceiptDateNull()
            Me(Me.tableOld.BuddhistNameReceiptDateColumn) = System.Convert.DBNull
        End Sub

        Public Function IsHouseNoNull() As Boolean
            ' HouseNo and Bel_HouseNo are tested separately. A DBNull in one says nothing about
            ' the other.
            Return Me.IsNull(Me.tableOld.HouseNoColumn)
        End Function

        Public Sub SetHouseNoNull()
            Me(Me.tableOld.HouseNoColumn) = System.Convert.DBNull
        End Sub

        Public Function IsFamilyNameNull() As Boolean
            Return Me.IsNull(Me.tableOld.FamilyNameColumn)
        End Function

        Public Sub SetFamilyNameNull()
            Me(Me.tableOld.FamilyNameColumn) = System.Convert.DBNull
        End Sub

        Public Function IsDonorNameNull() As Boolean
            Return Me.IsNull(Me.tableOld.DonorNameColumn)
        End Function

        Public Sub SetDonorNameNull()
            Me(Me.tableOld.DonorNameColumn) = System.Convert.DBNull
        End Sub

        Public Function IsZokugaraNull() As Boolean
            Return Me.IsNull(Me.tableOld.ZokugaraColumn)
        End Function

        Public Sub SetZokugaraNull()
            Me(Me.tableOld.ZokugaraColumn) = System.Convert.DBNull
        End Sub

        Public Function IsBelieverNameNull() As Boolean
            Return Me.IsNull(Me.tableOld.BelieverNameColumn)
        End Function

        Public Sub SetBelieverNameNull()
            Me(Me.tableOld.BelieverNameColumn) = System.Convert.DBNull
        End Sub

        Public Function IsBelieverNameKanaNull() As Boolean
            Return Me.IsNull(Me.tableOld.BelieverNameKanaColumn)
        End Function

        Public Sub SetBelieverNameKanaNull()
            Me(Me.tableOld.BelieverNameKanaColumn) = System.Convert.DBNull
        End Sub

        Public Function IsSexNull() As Boolean
            Return Me.IsNull(Me.tableOld.SexColumn)
        End Function

        Public Sub SetSexNull()
            Me(Me.tableOld.SexColumn) = System.Convert.DBNull
        End Sub

        Public Function IsDeathAgeNull() As Boolean
            ' IsDeathAgeNull checks only the DeathAge cell. A non-null Keinen does not make this
            ' return False.
            Return Me.IsNull(Me.tableOld.DeathAgeColumn)
        End Function

        Public Sub SetDeathAgeNull()
            Me(Me.tableOld.DeathAgeColumn) = System.Convert.DBNull
        End Sub

        Public Function IsSectionCDNull() As Boolean
            Return Me.IsNull(Me.tableOld.SectionCDColumn)
        End Function

        Public Sub SetSectionCDNull()
            Me(Me.tableOld.SectionCDColumn) = System.Convert.DBNull
        End Sub

        Public Function IsSectionNameNull() As Boolean
            Return Me.IsNull(Me.tableOld.SectionNameColumn)
        End Function

        Public Sub SetSectionNameNull()
            Me(Me.tableOld.SectionNameColumn) = System.Convert.DBNull
        End Sub

        Public Function IsSectionNameOldNull() As Boolean
            Return Me.IsNull(Me.tableOld.SectionNameOldColumn)
        End Function

        Public Sub SetSectionNameOldNull()
            Me(Me.tableOld.SectionNameOldColumn) = System.Convert.DBNull
        End Sub

        Public Function IsPostFGNull() As Boolean
            ' PostFG has a null test and a clear method here, while Bel_PostFG is read through a
            ' typed property. The two are different cells with different handling.
            Return Me.IsNull(Me.tableOld.PostFGColumn)
        End Function

        Public Sub SetPostFGNull()
            Me(Me.tableOld.PostFGColumn) = System.Convert.DBNull
        End Sub

        Public Function IsAcreCDNull() As Boolean
            Return Me.IsNull(Me.tableOld.AcreCDColumn)
        End Function

        Public Sub SetAcreCDNull()
            Me(Me.tableOld.AcreCDColumn) = System.Convert.DBNull
        End Sub

        Public Function IsAcreNameNull() As Boolean
            Return Me.IsNull(Me.tableOld.AcreNameColumn)
        End Function

        Public Sub SetAcreNameNull()
            Me(Me.tableOld.AcreNameColumn) = System.Convert.DBNull
        End Sub

        Public Function IsPlatNull() As Boolean
            Return Me.IsNull(Me.tableOld.PlatColumn)
        End Function

        Public Sub SetPlatNull()
            Me(Me.tableOld.PlatColumn) = System.Convert.DBNull
        End Sub

        Public Function IsAcreLineNull() As Boolean
            Return Me.IsNull(Me.tableOld.AcreLineColumn)
        End Function

        Public Sub SetAcreLineNull()
            Me(Me.tableOld.AcreLineColumn) = System.Convert.DBNull
        End Sub

        Public Function IsAcreNoNull() As Boolean
            Return Me.IsNull(Me.tableOld.AcreNoColumn)
        End Function

        Public Sub SetAcreNoNull()
            Me(Me.tableOld.AcreNoColumn) = System.Convert.DBNull
        End Sub

        Public Function IsCharnelSpaceNull() As Boolean
            Return Me.IsNull(Me.tableOld.CharnelSpaceColumn)
        End Function

        Public Sub SetCharnelSpaceNull()
            Me(Me.tableOld.CharnelSpaceColumn) = System.Convert.DBNull
        End Sub

        Public Function IsCharnelDateNull() As Boolean
            Return Me.IsNull(Me.tableOld.CharnelDateColumn)
        End Function

        Public Sub SetCharnelDateNull()
            Me(Me.tableOld.CharnelDateColumn) = System.Convert.DBNull
        End Sub

        Public Function IsEverIDNull() As Boolean
            ' EverID and Ever are independent cells. A null EverID does not imply that Ever is
            ' null, and the reverse also holds.
            Return Me.IsNull(Me.tableOld.EverIDColumn)
        End Function

        Public Sub SetEverIDNull()
            Me(Me.tableOld.EverIDColumn) = System.Convert.DBNull
        End Sub

        Public Function IsEverNull() As Boolean
            Return Me.IsNull(Me.tableOld.EverColumn)
        End Function

        Public Sub SetEverNull()
            Me(Me.tableOld.EverColumn) = System.Convert.DBNull
        End Sub

        Public Function IsTeraShubetuNull() As Boolean
            Return Me.IsNull(Me.tableOld.TeraShubetuColumn)
        End Function

        Public Sub SetTeraShubetuNull()
            Me(Me.tableOld.TeraShubetuColumn) = System.Convert.DBNull
        End Sub

        Public Function IsSougiDateNull() As Boolean
            ' Each Sougi column, from date through memo, has its own pair of methods. Clearing
            ' SougiDate does not clear place, names or memos.
            Return Me.IsNull(Me.tableOld.SougiDateColumn)
        End Function

        Public Sub SetSougiDateNull()
            Me(Me.tableOld.SougiDateColumn) = System.Convert.DBNull
        End Sub

        Public Function IsSougiPlaceNull() As Boolean
            Return Me.IsNull(Me.tableOld.SougiPlaceColumn)
        End Function

        Public Sub SetSougiPlaceNull()
            Me(Me.tableOld.SougiPlaceColumn) = System.Convert.DBNull
        End Sub

        Public Function IsSougiTeraNameNull() As Boolean
            Return Me.IsNull(Me.tableOld.SougiTeraNameColumn)
        End Function

        Public Sub SetSougiTeraNameNull()
            Me(Me.tableOld.SougiTeraNameColumn) = System.Convert.DBNull
        End Sub

        Public Function IsSougiDoshiNull() As Boolean
            Return Me.IsNull(Me.tableOld.SougiDoshiColumn)
        End Function

        Public Sub SetSougiDoshiNull()
            Me(Me.tableOld.SougiDoshiColumn) = System.Convert.DBNull
        End Sub

        Public Function IsSougiKirokuNull() As Boolean
            Return Me.IsNull(Me.tableOld.SougiKirokuColumn)
        End Function

        Public Sub SetSougiKirokuNull()
            Me(Me.tableOld.SougiKirokuColumn) = System.Convert.DBNull
        End Sub

        Public Function IsSougiMemoNull() As Boolean
            Return Me.IsNull(Me.tableOld.SougiMemoColumn)
        End Function

        Public Sub SetSougiMemoNull()
            Me(Me.tableOld.SougiMemoColumn) = System.Convert.DBNull
        End Sub

        Public Function IsMemo1Null() As Boolean
            ' Memo1 to Memo3, Moji1 to Moji3 and Suu1 to Suu3 each map to their own column.
            ' Clearing one numbered column leaves the rest of its set unchanged.
            Return Me.IsNull(Me.tableOld.Memo1Column)
        End Function

        Public Sub SetMemo1Null()
            Me(Me.tableOld.Memo1Column) = System.Convert.DBNull
        End Sub

        Public Function IsMemo2Null() As Boolean
            Return Me.IsNull(Me.tableOld.Memo2Column)
        End Function

        Public Sub SetMemo2Null()
            Me(Me.tableOld.Memo2Column) = System.Convert.DBNull
        End Sub

        Public Function IsMemo3Null() As Boolean
            Return Me.IsNull(Me.tableOld.Memo3Column)
        End Function

        Public Sub SetMemo3Null()
            Me(Me.tableOld.Memo3Column) = System.Convert.DBNull
        End Sub

        Public Function IsMoji1Null() As Boolean
            Return Me.IsNull(Me.tableOld.Moji1Column)
        End Function

        Public Sub SetMoji1Null()
            Me(Me.tableOld.Moji1Column) = System.Convert.DBNull
        End Sub

        Public Function IsMoji2Null() As Boolean
            Return Me.IsNull(Me.tableOld.Moji2Column)
        End Function

        Public Sub SetMoji2Null()
            Me(Me.tableOld.Moji2Column) = System.Convert.DBNull
        End Sub

        Public Function IsMoji3Null() As Boolean
            Return Me.IsNull(Me.tableOld.Moji3Column)
        End Function

        Public Sub SetMoji3Null()
            Me(Me.tableOld.Moji3Column) = System.Convert.DBNull
        End Sub

        Public Function IsSuu1Null() As Boolean
            Return Me.IsNull(Me.tableOld.Suu1Column)
        End Function

        Public Sub SetSuu1Null()
            Me(Me.tableOld.Suu1Column) = System.Convert.DBNull
        End Sub

        Public Function IsSuu2Null() As Boolean
            Return Me.IsNull(Me.tableOld.Suu2Column)
        End Function

        Public Sub SetSuu2Null()
            Me(Me.tableOld.Suu2Column) = System.Convert.DBNull
        End Sub

        Public Function IsSuu3Null() As Boolean
            Return Me.IsNull(Me.tableOld.Suu3Column)
        End Function

        Public Sub SetSuu3Null()
            Me(Me.tableOld.Suu3Column) = System.Convert.DBNull
        End Sub

        Public Function IsKubun1Null() As Boolean
            ' Kubun1 to Kubun4 are four separate columns. Resetting all of them takes four
            ' Set…Null calls, and any one of those calls can throw if its column disallows nulls.
            Return Me.IsNull(Me.tableOld.Kubun1Column)
        End Function

        Public Sub SetKubun1Null()
            Me(Me.tableOld.Kubun1Column) = System.Convert.DBNull
        End Sub

        Public Function IsKubun2Null() As Boolean
            Return Me.IsNull(Me.tableOld.Kubun2Column)
        End Function

        Public Sub SetKubun2Null()
            Me(Me.tableOld.Kubun2Column) = System.Convert.DBNull
        End Sub

        Public Function IsKubun3Null() As Boolean
            Return Me.IsNull(Me.tableOld.Kubun3Column)
        End Function

        Public Sub SetKubun3Null()
            Me(Me.tableOld.Kubun3Column) = System.Convert.DBNull
        End Sub

        Public Function IsKubun4Null() As Boolean
            Return Me.IsNull(Me.tableOld.Kubun4Column)
        End Function

        Public Sub SetKubun4Null()
            ' This is the last Set…Null method. Like the others, it changes only the current
            ' value, and RejectChanges restores the last accepted value.
            Me(Me.tableOld.Kubun4Column) = System.Convert.DBNull
        End Sub

    End Class

End Class
