' Static data-access methods for a Gantt-style planner: groups (t_tp_ogroup), items (t_tp_items)
' with their types (t_tp_items_typ), dated point rows (t_tp_items_points), per-zoom-level display
' settings (t_tp_einstellungen) and room details (qrr_raum). Point rows refer to an item through
' ItemRefID, and each item refers to its group through ogroupid and to its type through itemtyp.
' Every method receives the data source as an argument, so no state is carried between calls. Most
' methods catch exceptions and return Nothing, False or 0 instead of throwing. Several also report
' the error through LogHandler.ShowError.
Imports CarolLib.GanttPlanner
Imports TORTERIO
Imports TORTERIO.XMLStructure

Public Class DBLayer
    Dim m_ds As TORTERIODataSource
    Public Shared Function GetAllOGroups(ByVal ds As TORTERIODataSource) As DataTable
        Try
            Dim sql As String
            ' Returns every group sorted by name. On a failed query the result is Nothing, so
            ' callers must test for it before reading rows.
            sql = "select * from t_tp_ogroup order by OgrpName"
            Return ds.RunQuery(sql)
        Catch ex As Exception
            Return Nothing
        End Try

    End Function
    Public Shared Function InsertZeile(ByVal ds As TORTERIODataSource, ByVal ogrpid As Integer, ByVal textFuerZeile As String) As Boolean
        Try
            ' Every item inserted here gets Itemtyp 1, and only group, name, type and the creation
            ' stamps are set.
            Dim iup As New TORTERIO.BLL.InsertUpateManager(ds, "T_TP_ITEMS")
            iup.AddDataParameter("ogroupid", ogrpid)
            iup.AddDataParameter("ItemName", textFuerZeile)
            iup.AddDataParameter("Itemtyp", 1)
            iup.AddDataParameter("CRDAT", Now)
            ' CRUID takes the current user's ID. If that lookup throws, it lands in the Catch like
            ' a failed insert, is logged, and False is returned.
            iup.AddDataParameter("CRUID", DRARALIOSecurityProvider.CurrentUser.ID)
            iup.PerformInsert()
            Return True
        Catch ex As Exception
            LogHandler.ShowError(GetType(DBLayer), "Fehler beim Einfügen der Zeile" & ex.Message, ex)
            Return False
        End Try
    End Function
    Public Shared Function GetItemsByAutoid(ByVal ds As TORTERIODataSource, ByVal Id As Integer) As DataTable
        Try
            Dim sql As String
            ' Id is an Integer, so the concatenated text is only digits. No matching row gives an
            ' empty table, not Nothing.
            sql = "select * from t_tp_items_points where autoid=" & Id
            Return ds.RunQuery(sql)
        Catch ex As Exception
            Return Nothing
        End Try
    End Function
    Public Shared Function DeleteItemsByAutoid(ByVal ds As TORTERIODataSource, ByVal Id As Integer) As Boolean
        Try
            Dim sql As String
            sql = "delete from t_tp_items_points where autoid =" & Id
            ' A delete that matches no row still returns True. Only an exception gives False.
            ds.ExcecuteNonQuery(sql)
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function
    Public Shared Function InsertOgrp(ds As TORTERIODataSource, Ogrp As String) As Boolean
        Try
            Dim iup As New TORTERIO.BLL.InsertUpateManager(ds, "T_TP_OGROUP")
            ' Only the name column is supplied, so any other column is left to the database.
            iup.AddDataParameter("ogrpname", Ogrp)

            iup.PerformInsert()
            Return True
        Catch ex As Exception
            LogHandler.ShowError(GetType(DBLayer), "Fehler beim Einfügen der Zeile" & ex.Message, ex)
            Return False
        End Try
    End Function
    Public Shared Function UpdateOgrp(ds As TORTERIODataSource, dr As DataRow) As Boolean
        Try
            Dim iup As New TORTERIO.BLL.InsertUpateManager(ds, "T_TP_OGROUP")
            ' The row must have Ogrpname and autoid columns. A missing column throws in the
            ' indexer and ends as a logged False, with nothing updated.
            iup.AddDataParameter("ogrpname", dr("Ogrpname"))
            iup.AddWhereParameter("autoid", dr("autoid"))
            iup.PerformUpdate()
            Return True
        Catch ex As Exception
            LogHandler.ShowError(GetType(DBLayer), "Fehler beim Einfügen der Zeile" & ex.Message, ex)
            Return False
        End Try
    End Function
    Public Shared Function GetItemsByOgrpid(ByVal ds As TORTERIODataSource, ByVal OgrpId As Integer) As DataTable
        Try
            Dim sql As String
            ' typ joins the long and short type names, so "Einzel" and "EZ" give "Einzel (EZ)".
            ' chkcnt is a constant 0 column added to each row.
            sql = "select t_tp_items.*,typlang + ' (' + typkurz + ')' as typ,personenanzahl,0 as chkcnt from t_tp_items " & vbNewLine
            ' The left join keeps items that have no type row. For them typ and personenanzahl are
            ' NULL, since under SQL Server's default a string joined with NULL is NULL.
            sql &= "left join t_tp_items_typ typ on t_tp_items.itemtyp = typ.autoid " & vbNewLine
            sql += " where ogroupid = " & OgrpId & vbNewLine
            Return ds.RunQuery(sql)
        Catch ex As Exception
            LogHandler.ShowError(GetType(DBLayer), "Fehler beim Auslesen" & ex.Message, ex)
            Return Nothing
        End Try
    End Function
    Public Shared Function GetItemsNameByItemsAutoID(ds As TORTERIODataSource, Autoid As Integer) As String
        Try
            Dim sql As String
            ' The subquery turns a point-row ID into the ID of the item it references, then reads
            ' that item's name.
            sql = "select * from t_tp_items where autoid in (select itemrefid from t_tp_items_points where autoid=" & Autoid & ")"

            ' With no matching row, Rows(0) throws and the Catch returns Nothing. If several rows
            ' match, the first one's name is used.
            Return ds.RunQuery(sql).Rows(0)("Itemname").ToString
        Catch ex As Exception
            Return Nothing
        End Try
    End Function
    Public Shared Function GetItemsNameByAutoID(ds As TORTERIODataSource, Autoid As Integer) As String
        Try
            Dim sql As String
            sql = "select * from t_tp_items where autoid  =" & Autoid & ""

            ' The same lookup as GetItemsNameByItemsAutoID, but it takes the item ID directly
            ' instead of a point-row ID.
            Return ds.RunQuery(sql).Rows(0)("Itemname").ToString
        Catch ex As Exception
            Return Nothing
        End Try
    End Function
    Public Shared Function GetItemTypByAutoid(ds As TORTERIODataSource, Autoid As Integer) As String
        Try
            Dim sql As String
            sql = "select * from t_tp_items where Autoid  =" & Autoid & ""
            Dim dt = ds.RunQuery(sql)
            If dt.Rows.Count > 0 Then
                ' The value is converted to String for the return. A NULL itemtyp fails that
                ' conversion and, like a missing row, ends as Nothing.
                Return dt.Rows(0)("itemtyp")
            Else
                Return Nothing
            End If
        Catch ex As Exception
            Return Nothing
        End Try
    End Function
    Public Shared Function GetItemstypen(ByVal ds As TORTERIODataSource) As DataTable
        Try
            Dim sql As String
            ' typLang and autoid are returned a second time under the aliases raumtyp and
            ' typAutoid, next to the original columns.
            sql = "select *,typLang as raumtyp,autoid as typAutoid from t_tp_items_typ order by typlang"
            Return ds.RunQuery(sql)
        Catch ex As Exception
            Return Nothing
        End Try
    End Function
    Public Shared Function GetPreisByZimmerId(ds As TORTERIODataSource, ZimmerID As Integer) As Double
        Try
            Dim sql As String
            sql = "select * from t_tp_items where autoid=" & ZimmerID
            Dim dt = ds.RunQuery(sql)
            ' A missing item and a NULL price both give 0, so the caller cannot tell them apart
            ' from a real price of 0.
            If dt.Rows.Count > 0 AndAlso Not IsDBNull(dt.Rows(0)("preis")) Then
                Return dt.Rows(0)("preis")
            Else
                Return 0
            End If
        Catch ex As Exception
            Return 0d
        End Try
    End Function
    Public Shared Function GetAlleLeistungen(ds As TORTERIODataSource) As DataTable
        Try
            Dim sql As String
            ' Only the distinct service names are returned, not whole rows, so no row IDs are
            ' available from this result.
            sql = "select distinct namederleistung from t_tp_items_leistung order by namederleistung"
            Return ds.RunQuery(sql)
        Catch ex As Exception
            Return Nothing
        End Try
    End Function

    Public Shared Function UpdateStatusByAutoid(ds As TORTERIODataSource, status As Integer, autoid As Integer) As Boolean
        Try
            Dim sql As String
            ' Both values are Integers. One call can therefore only change the status of the
            ' single point row with that autoid.
            sql = "update t_tp_items_points set status=" & status & " where autoid=" & autoid
            ds.ExcecuteNonQuery(sql)
            Return True
        Catch ex As Exception
            LogHandler.ShowError(GetType(DBLayer), "Fehler beim Setzen des Status" & ex.Message, ex)
            Return False
        End Try
    End Function

    Public Shared Function GetGanttEinstellungen(ds As TORTERIODataSource, Zoomlevel As ZoomLevels) As DataTable
        Try
            Dim sql As String
            ' Filters on the same ZoomLevel value that SaveGanttEinstellungen writes, so each
            ' level reads back its own saved row.
            sql = "select * from t_tp_einstellungen where ZoomLevel = " & Zoomlevel
            Return ds.RunQuery(sql)
        Catch ex As Exception
            Return Nothing
        End Try
    End Function

    Public Shared Function SaveGanttEinstellungen(ByVal ds As TORTERIODataSource, ZoomfaktorZimmer As Integer,
                                                    ZoomfaktorTage As Integer, AnzeigeMonate As Integer,
                                                    Ankunftszeit As DateTime, Abreisezeit As DateTime,
                                                    BreiteZimmerspalte As Integer, zoomLevel As ZoomLevels) As Boolean
        Try
            ' The old row for this zoom level is deleted before the insert, so each level keeps at
            ' most one settings row.
            ds.ExcecuteNonQuery("delete from t_tp_einstellungen where ZoomLevel = " & zoomLevel)

            Dim iup As New TORTERIO.BLL.InsertUpateManager(ds, "t_tp_einstellungen")
            iup.AddDataParameter("zoomfaktorZimmer", ZoomfaktorZimmer)
            iup.AddDataParameter("zoomfaktorTage", ZoomfaktorTage)
            iup.AddDataParameter("AnzeigeMonate", AnzeigeMonate)
            iup.AddDataParameter("Ankunftszeit", Ankunftszeit)
            iup.AddDataParameter("Abreisezeit", Abreisezeit)
            iup.AddDataParameter("BreiteZimmerspalte", BreiteZimmerspalte)
            ' These settings rows are stamped with chuid/chdat, where item rows use CRUID/CRDAT.
            iup.AddDataParameter("chuid", DRARALIOSecurityProvider.CurrentUser.ID)
            iup.AddDataParameter("chdat", Now)
            iup.AddDataParameter("ZoomLevel", zoomLevel)
            iup.PerformInsert()

            Return True
        Catch ex As Exception
            LogHandler.ShowError(GetType(DBLayer), "Fehler beim Setzen der Einstellungen" & ex.Message, ex)
            Return False
        End Try
    End Function

    Public Shared Function GetItemByItemRefIDAndDatum(ByVal ds As TORTERIODataSource,
                                                      ByVal itemRefId As Integer,
                                                      ByVal DtVon As DateTime,
                                                      ByVal DtBis As DateTime) As DataTable
        Try
            Dim sql As String
            sql = "select * from t_tp_items_points pt" & vbNewLine
            ' The join adds the item's columns to every point row. Rows come back for that one
            ' item only.
            sql += "left join T_TP_ITEMS it on pt.ItemRefID = it.AutoID" & vbNewLine

            sql += "where itemRefId = " & itemRefId & vbNewLine

            ' Every booking that overlaps the range is returned. For a range of 1 to 31 March, a
            ' stay from 28 March to 2 April is included. Time of day is dropped from both bounds,
            ' so the range runs to the end of DtBis's day. Style 104 reads dd.mm.yyyy, so the
            ' text of DtVon.Date and DtBis.Date, formatted by the current culture, must come out
            ' in that form.
            sql += " and convert(datetime,endtime,104) >convert(datetime,'" & DtVon.Date & "',104) and convert(datetime,starttime,104) <convert(datetime,'" & DtBis.Date.AddDays(1) & "',104)" & vbNewLine

            Return ds.RunQuery(sql)
        Catch ex As Exception
            Return Nothing
        End Try
    End Function
    Public Shared Function DeleteZimmertypenByAutoid(m_ds As TORTERIODataSource, AutoID As Integer) As Boolean

        Try
            Dim sql As String
            ' Looks for any item that still uses this type. The type row is deleted only when none
            ' does.
            sql = "select itemtyp from t_tp_items where itemtyp=" & AutoID
            Dim dt = m_ds.RunQuery(sql)
            If dt.Rows.Count = 0 Then

                sql = "delete from t_tp_items_typ where autoid=" & AutoID
                m_ds.ExcecuteNonQuery(sql)

                Return True
            Else
                ' When the type is in use, a message box is shown to the user and False is
                ' returned, without deleting anything.
                MsgBox("Typ kann nicht gelöscht werden, da noch eine Zuweisung vorhanden ist.", MsgBoxStyle.Information)
                Return False
            End If
        Catch ex As Exception
            LogHandler.ShowError(GetType(DBLayer), "Fehler beim Setzen der Einstellungen" & ex.Message, ex)
            Return False
        End Try
    End Function
    Public Shared Function UpdateZimmertypenByAutoid(m_ds As TORTERIODataSource, AutoID As Integer, dr As DataRow) As Boolean

        Try
            Dim sql As String
            ' These values go in as parameters, so text in TypLang or TypKurz reaches the
            ' statement as data, not as part of the SQL.
            dim parameterlist As new List(Of System.Data.Common.DbParameter)
            parameterlist.Add(m_ds.GetNewParameter("@typlang", dr("TypLang").ToString))
            parameterlist.Add(m_ds.GetNewParameter("@typkurz", dr("TypKurz").ToString))
            ' personenanzahl is passed as the raw object from the row, so a DBNull in the row goes
            ' straight to the parameter.
            parameterlist.Add(m_ds.GetNewParameter("@persanz", dr("personenanzahl")))
            parameterlist.Add(m_ds.GetNewParameter("@id", AutoID))
            sql = "update t_tp_items_typ set typlang=@typlang, typkurz=@typkurz,personenanzahl=@persanz where autoid=@id"
            m_ds.ExcecuteNonQuery(sql, parameterlist.ToArray)

            Return True
        Catch ex As Exception
            LogHandler.ShowError(GetType(DBLayer), "Fehler beim Setzen der Einstellungen" & ex.Message, ex)
            Return False
        End Try
    End Function
    Public Shared Function InsertZimmertyp(m_ds As TORTERIODataSource, TypKurz As String) As Boolean

        Try
            Dim iup As New TORTERIO.BLL.InsertUpateManager(m_ds, "t_tp_items_typ")
            ' Only typkurz is set on a new type. typlang and personenanzahl stay at whatever the
            ' database gives them.
            iup.AddDataParameter("typkurz", TypKurz)
            iup.PerformInsert()

            Return True
        Catch ex As Exception
            LogHandler.ShowError(GetType(DBLayer), "Fehler beim Setzen der Einstellungen" & ex.Message, ex)
            Return False
        End Try
    End Function

    Public Shared Function GetRaumByID(ds as TORTERIODataSource, itemID as Integer) as DataRow
        Dim sql As String
        sql = "SELECT * FROM T_TP_ITEMS WHERE AutoID = @itemid"

        ' There is no Try here, so query errors reach the caller instead of being turned into
        ' Nothing.
        Dim dtRaum = ds.RunQuery(sql, ds.GetNewParameter("@itemid", itemID))
        ' The ?. operator makes the test False when dtRaum is Nothing. A row is returned only when
        ' exactly one matches, and zero or several give Nothing.
        If dtRaum?.Rows.Count = 1 Then
            Return dtRaum.Rows(0)
        End if
        Return  Nothing
    End Function
    Public Shared Sub AssignRoom(ds as TORTERIODataSource, itemID as Integer, raumID as string) 
        Dim sql As String
        ' Links the item to a room by writing the room's RKV_ID. DeleteAssignedRoom sets the same
        ' column back to NULL.
        sql = "UPDATE T_TP_ITEMS set RKV_ID = @rkvid WHERE AutoID = @itemid"

        ds.ExcecuteNonQuery(sql,  ds.GetNewParameter("@rkvid", raumID), ds.GetNewParameter("@itemid", itemID))

    End Sub

    Public Shared Sub DeleteAssignedRoom(ds as TORTERIODataSource, itemID as Integer) 
        Dim sql As String
        sql = "UPDATE T_TP_ITEMS set RKV_ID = NULL WHERE AutoID = @itemid"

        ds.ExcecuteNonQuery(sql,  ds.GetNewParameter("@itemid", itemID))

    End Sub

    Public Shared Function GetRaumInfobyRKVID(ds as TORTERIODataSource, rkvid as String) As DataTable
        Try
            Dim sql As String

            sql = ""
            sql += "select qrr.* " & vbNewLine
            sql += ",lieg.Wirtschaftskoerper,lieg.Strasse,lieg.Hausnr" & vbNewLine
            sql += "from qrr_raum qrr" & vbNewLine
            ' Joins the property on the first six characters of RKV_ID. An RKV_ID starting
            ' "ABCDEF" is matched to the row with LIEGID "ABCDEF".
            sql += "left join T_LIEGENSCHAFT lieg on lieg.LIEGID = left(qrr.RKV_ID,6)" & vbNewLine
            sql += "where rkv_id=@rkvid" & vbNewLine

            
            ' A Nothing rkvid is replaced so that the parameter always carries a string value.
            Dim dt = ds.RunQuery(sql, ds.GetNewParameter("@rkvid", If(rkvid, "")))
            ' An empty result is returned as Nothing, not as an empty table, so callers test for
            ' Nothing only.
            If dt.Rows.Count > 0 Then
                Return dt
            Else
                Return Nothing
            End If
        Catch ex As Exception
            ' After logging, the function leaves the Catch without a Return, so the caller gets
            ' Nothing here as well.
            LogHandler.ShowError(GetType(DBLayer), "Fehler beim Auslesen der Rauminformation " & vbNewLine & ex.Message, ex)
        End Try
    End Function
End Class
