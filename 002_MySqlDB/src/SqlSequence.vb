''' <summary>
''' Maps a SeqType to a database sequence name and returns its next value by selecting NEXTVAL from
''' dual through SqlDB.SqlSelect, so each call advances that sequence. The NEXTVAL column of the
''' first row is returned as a String through implicit conversion.
''' </summary>
Public Class SqlSequence
    Enum SeqType
        CONTAINER
        TRUCK
    End Enum

    Public Shared Function GetNextVal(ByVal type As SeqType) As String
        Dim seqName As String = String.Empty
        Select Case type
            Case SeqType.CONTAINER
                seqName = "SEQ_SI_KANRI_NO"
            Case SeqType.TRUCK
                seqName = "SEQ_NN_KANRI_NO"
        End Select

        Dim SelectSQL As New System.Text.StringBuilder
        SelectSQL.Append("Select ")
        SelectSQL.Append("  " & seqName & ".NEXTVAL ")
        SelectSQL.Append("From ")
        SelectSQL.Append("  dual ")

        Dim ret As DataTable = SqlDB.SqlSelect(SelectSQL.ToString)
        Return ret.Rows(0)("NEXTVAL")
    End Function
End Class
