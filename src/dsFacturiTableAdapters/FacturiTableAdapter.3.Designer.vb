Namespace dsFacturiTableAdapters
    
    Partial Public Class FacturiTableAdapter
        Inherits Global.System.ComponentModel.Component
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter")>  _
        Public Overloads Overridable Function maxNr() As Global.System.Nullable(Of Integer)
            Dim command As Global.System.Data.SqlClient.SqlCommand = Me.CommandCollection(3)
            Dim previousConnectionState As Global.System.Data.ConnectionState = command.Connection.State
            If ((command.Connection.State And Global.System.Data.ConnectionState.Open)  _
                        <> Global.System.Data.ConnectionState.Open) Then
                command.Connection.Open
            End If
            Dim returnValue As Object
            Try 
                returnValue = command.ExecuteScalar
            Finally
                If (previousConnectionState = Global.System.Data.ConnectionState.Closed) Then
                    command.Connection.Close
                End If
            End Try
            If ((returnValue Is Nothing)  _
                        OrElse (returnValue.GetType Is GetType(Global.System.DBNull))) Then
                Return New Global.System.Nullable(Of Integer)()
            Else
                Return New Global.System.Nullable(Of Integer)(CType(returnValue,Integer))
            End If
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),  _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.Delete, false)>  _
        Public Overloads Overridable Function Sterge(ByVal FacturaID As Integer, ByVal Serie As String, ByVal Numar As Global.System.Nullable(Of Integer), ByVal Data As Global.System.Nullable(Of Date), ByVal Cumparator As String, ByVal NrRegCom As String, ByVal CIF_CNP As String) As Integer
            Dim command As Global.System.Data.SqlClient.SqlCommand = Me.CommandCollection(4)
            command.Parameters(0).Value = CType(FacturaID,Integer)
            If (Serie Is Nothing) Then
                command.Parameters(1).Value = Global.System.DBNull.Value
            Else
                command.Parameters(1).Value = CType(Serie,String)
            End If
            If (Numar.HasValue = true) Then
                command.Parameters(2).Value = CType(Numar.Value,Integer)
            Else
                command.Parameters(2).Value = Global.System.DBNull.Value
            End If
            If (Data.HasValue = true) Then
                command.Parameters(3).Value = CType(Data.Value,Date)
            Else
                command.Parameters(3).Value = Global.System.DBNull.Value
            End If
            If (Cumparator Is Nothing) Then
                command.Parameters(4).Value = Global.System.DBNull.Value
            Else
                command.Parameters(4).Value = CType(Cumparator,String)
            End If
            If (NrRegCom Is Nothing) Then
                command.Parameters(5).Value = Global.System.DBNull.Value
            Else
                command.Parameters(5).Value = CType(NrRegCom,String)
            End If
            If (CIF_CNP Is Nothing) Then
                command.Parameters(6).Value = Global.System.DBNull.Value
            Else
                command.Parameters(6).Value = CType(CIF_CNP,String)
            End If
            Dim previousConnectionState As Global.System.Data.ConnectionState = command.Connection.State
            If ((command.Connection.State And Global.System.Data.ConnectionState.Open)  _
                        <> Global.System.Data.ConnectionState.Open) Then
                command.Connection.Open
            End If
            Dim returnValue As Integer
            Try 
                returnValue = command.ExecuteNonQuery
            Finally
                If (previousConnectionState = Global.System.Data.ConnectionState.Closed) Then
                    command.Connection.Close
                End If
            End Try
            Return returnValue
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),  _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.Update, false)>  _
        Public Overloads Overridable Function UpdateFactura(ByVal Serie As String, ByVal Numar As Global.System.Nullable(Of Integer), ByVal Data As Global.System.Nullable(Of Date), ByVal Chk_DataScadenta As Global.System.Nullable(Of Boolean), ByVal DataScadenta As Global.System.Nullable(Of Date), ByVal Cumparator As String, ByVal NrRegCom As String, ByVal CIF_CNP As String, ByVal Sediul As String, ByVal Judetul As String, ByVal Contul As String, ByVal Banca As String, ByVal NumeDelegat As String, ByVal SeriaBI_CI As String, ByVal NumarBI_CI As String, ByVal EliberatDe As String, ByVal MijlocDeTranport As String, ByVal NrMijlocDeTransport As String, ByVal DataOraExpeditie As Global.System.Nullable(Of Date), ByVal ValoareFaraTVA As Global.System.Nullable(Of Decimal), ByVal ValoareTVA As Global.System.Nullable(Of Decimal), ByVal Total As Global.System.Nullable(Of Decimal), ByVal Mentiuni As String, ByVal Chk_Chitanta As Global.System.Nullable(Of Boolean), ByVal Numar_Chitanta As Global.System.Nullable(Of Integer), ByVal Serie_Chitanta As String, ByVal Data_Chitanta As Global.System.Nullable(Of Date), ByVal Moneda As String, ByVal EchivalentaLEI As Global.System.Nullable(Of Decimal), ByVal IntocmitDeNumele As String, ByVal IntocmitDeTipAct As String, ByVal IntocmitDeActSeria As String, ByVal IntocmitDeActNumar As String, ByVal IntocmitDeCNP As String, ByVal Status As Global.System.Nullable(Of Integer), ByVal ModificatDe As String, ByVal DataOraModificare As Global.System.Nullable(Of Date), ByVal FacturaID As Integer) As Integer
            Dim command As Global.System.Data.SqlClient.SqlCommand = Me.CommandCollection(5)
            If (Serie Is Nothing) Then
                command.Parameters(0).Value = Global.System.DBNull.Value
            Else
                command.Parameters(0).Value = CType(Serie,String)
            End If
            If (Numar.HasValue = true) Then
                command.Parameters(1).Value = CType(Numar.Value,Integer)
            Else
                command.Parameters(1).Value = Global.System.DBNull.Value
            End If
            If (Data.HasValue = true) Then
                command.Parameters(2).Value = CType(Data.Value,Date)
            Else
                command.Parameters(2).Value = Global.System.DBNull.Value
            End If
            If (Chk_DataScadenta.HasValue = true) Then
                command.Parameters(3).Value = CType(Chk_DataScadenta.Value,Boolean)
            Else
                command.Parameters(3).Value = Global.System.DBNull.Value
            End If
            If (DataScadenta.HasValue = true) Then
                command.Parameters(4).Value = CType(DataScadenta.Value,Date)
            Else
                command.Parameters(4).Value = Global.System.DBNull.Value
            End If
            If (Cumparator Is Nothing) Then
                command.Parameters(5).Value = Global.System.DBNull.Value
            Else
                command.Parameters(5).Value = CType(Cumparator,String)
            End If
            If (NrRegCom Is Nothing) Then
                command.Parameters(6).Value = Global.System.DBNull.Value
            Else
                command.Parameters(6).Value = CType(NrRegCom,String)
            End If
            If (CIF_CNP Is Nothing) Then
                command.Parameters(7).Value = Global.System.DBNull.Value
            Else
                command.Parameters(7).Value = CType(CIF_CNP,String)
            End If
            If (Sediul Is Nothing) Then
                command.Parameters(8).Value = Global.System.DBNull.Value
            Else
                command.Parameters(8).Value = CType(Sediul,String)
            End If
            If (Judetul Is Nothing) Then
                command.Parameters(9).Value = Global.System.DBNull.Value
            Else
                command.Parameters(9).Value = CType(Judetul,String)
            End If
            If (Contul Is Nothing) Then
                command.Parameters(10).Value = Global.System.DBNull.Value
            Else
                command.Parameters(10).Value = CType(Contul,String)
            End If
            If (Banca Is Nothing) Then
                command.Parameters(11).Value = Global.System.DBNull.Value
            Else
                command.Parameters(11).Value = CType(Banca,String)
            End If
            If (NumeDelegat Is Nothing) Then
                command.Parameters(12).Value = Global.System.DBNull.Value
            Else
                command.Parameters(12).Value = CType(NumeDelegat,String)
            End If
            If (SeriaBI_CI Is Nothing) Then
                command.Parameters(13).Value = Global.System.DBNull.Value
            Else
                command.Parameters(13).Value = CType(SeriaBI_CI,String)
            End If
            If (NumarBI_CI Is Nothing) Then
                command.Parameters(14).Value = Global.System.DBNull.Value
            Else
                command.Parameters(14).Value = CType(NumarBI_CI,String)
            End If
            If (EliberatDe Is Nothing) Then
                command.Parameters(15).Value = Global.System.DBNull.Value
            Else
                command.Parameters(15).Value = CType(EliberatDe,String)
            End If
            If (MijlocDeTranport Is Nothing) Then
                command.Parameters(16).Value = Global.System.DBNull.Value
            Else
                command.Parameters(16).Value = CType(MijlocDeTranport,String)
            End If
            If (NrMijlocDeTransport Is Nothing) Then
                command.Parameters(17).Value = Global.System.DBNull.Value
            Else
                command.Parameters(17).Value = CType(NrMijlocDeTransport,String)
            End If
            If (DataOraExpeditie.HasValue = true) Then
                command.Parameters(18).Value = CType(DataOraExpeditie.Value,Date)
            Else
                command.Parameters(18).Value = Global.System.DBNull.Value
            End If
            If (ValoareFaraTVA.HasValue = true) Then
                command.Parameters(19).Value = CType(ValoareFaraTVA.Value,Decimal)
            Else
                command.Parameters(19).Value = Global.System.DBNull.Value
            End If
            If (ValoareTVA.HasValue = true) Then
                command.Parameters(20).Value = CType(ValoareTVA.Value,Decimal)
            Else
                command.Parameters(20).Value = Global.System.DBNull.Value
            End If
            If (Total.HasValue = true) Then
                command.Parameters(21).Value = CType(Total.Value,Decimal)
            Else
                command.Parameters(21).Value = Global.System.DBNull.Value
            End If
            If (Mentiuni Is Nothing) Then
                command.Parameters(22).Value = Global.System.DBNull.Value
            Else
                command.Parameters(22).Value = CType(Mentiuni,String)
            End If
            If (Chk_Chitanta.HasValue = true) Then
                command.Parameters(23).Value = CType(Chk_Chitanta.Value,Boolean)
            Else
                command.Parameters(23).Value = Global.System.DBNull.Value
            End If
            If (Numar_Chitanta.HasValue = true) Then
                command.Parameters(24).Value = CType(Numar_Chitanta.Value,Integer)
            Else
                command.Parameters(24).Value = Global.System.DBNull.Value
            End If
            If (Serie_Chitanta Is Nothing) Then
                command.Parameters(25).Value = Global.System.DBNull.Value
            Else
                command.Parameters(25).Value = CType(Serie_Chitanta,String)
            End If
            If (Data_Chitanta.HasValue = true) Then
                command.Parameters(26).Value = CType(Data_Chitanta.Value,Date)
            Else
                command.Parameters(26).Value = Global.System.DBNull.Value
            End If
            If (Moneda Is Nothing) Then
                command.Parameters(27).Value = Global.System.DBNull.Value
            Else
                command.Parameters(27).Value = CType(Moneda,String)
            End If
            If (EchivalentaLEI.HasValue = true) Then
                command.Parameters(28).Value = CType(EchivalentaLEI.Value,Decimal)
            Else
                command.Parameters(28).Value = Global.System.DBNull.Value
            End If
            If (IntocmitDeNumele Is Nothing) Then
                command.Parameters(29).Value = Global.System.DBNull.Value
            Else
                command.Parameters(29).Value = CType(IntocmitDeNumele,String)
            End If
            If (IntocmitDeTipAct Is Nothing) Then
                command.Parameters(30).Value = Global.System.DBNull.Value
            Else
                command.Parameters(30).Value = CType(IntocmitDeTipAct,String)
            End If
            If (IntocmitDeActSeria Is Nothing) Then
                command.Parameters(31).Value = Global.System.DBNull.Value
            Else
                command.Parameters(31).Value = CType(IntocmitDeActSeria,String)
            End If
            If (IntocmitDeActNumar Is Nothing) Then
                command.Parameters(32).Value = Global.System.DBNull.Value
            Else
                command.Parameters(32).Value = CType(IntocmitDeActNumar,String)
            End If
            If (IntocmitDeCNP Is Nothing) Then
                command.Parameters(33).Value = Global.System.DBNull.Value
            Else
                command.Parameters(33).Value = CType(IntocmitDeCNP,String)
            End If
            If (Status.HasValue = true) Then
                command.Parameters(34).Value = CType(Status.Value,Integer)
            Else
                command.Parameters(34).Value = Global.System.DBNull.Value
            End If
            If (ModificatDe Is Nothing) Then
                command.Parameters(35).Value = Global.System.DBNull.Value
            Else
                command.Parameters(35).Value = CType(ModificatDe,String)
            End If
            If (DataOraModificare.HasValue = true) Then
                command.Parameters(36).Value = CType(DataOraModificare.Value,Date)
            Else
                command.Parameters(36).Value = Global.System.DBNull.Value
            End If
            command.Parameters(37).Value = CType(FacturaID,Integer)
            Dim previousConnectionState As Global.System.Data.ConnectionState = command.Connection.State
            If ((command.Connection.State And Global.System.Data.ConnectionState.Open)  _
                        <> Global.System.Data.ConnectionState.Open) Then
                command.Connection.Open
            End If
            Dim returnValue As Integer
            Try 
                returnValue = command.ExecuteNonQuery
            Finally
                If (previousConnectionState = Global.System.Data.ConnectionState.Closed) Then
                    command.Connection.Close
                End If
            End Try
            Return returnValue
        End Function
    End Class
    
End Namespace
