' Stand-ins for the vendor's business-logic modules (TORTERIO.BLL). TEMPORARY compile-level signatures.

Namespace TORTERIO.BLL

    Public Module FMCommon
        Public Function AddTextboxColumnToDG(ParamArray args() As Object) As Object
            Throw New NotImplementedException("FMCommon.AddTextboxColumnToDG")
        End Function
        Public Function GetDistinctWerteAusEinerSpalte(ParamArray args() As Object) As Object
            Throw New NotImplementedException("FMCommon.GetDistinctWerteAusEinerSpalte")
        End Function
        Public Function AddDeleteColumnToDG(ParamArray args() As Object) As Object
            Throw New NotImplementedException("FMCommon.AddDeleteColumnToDG")
        End Function
        Public Function GetNettoFlaeche(ParamArray args() As Object) As Object
            Throw New NotImplementedException("FMCommon.GetNettoFlaeche")
        End Function
        Public Function GetBruttoFlaeche(ParamArray args() As Object) As Object
            Throw New NotImplementedException("FMCommon.GetBruttoFlaeche")
        End Function
        Public Function AddCmbBoxColumnToDG(ParamArray args() As Object) As Object
            Throw New NotImplementedException("FMCommon.AddCmbBoxColumnToDG")
        End Function
        Public Function InsertLeerzeileToDatatable(ParamArray args() As Object) As Object
            Throw New NotImplementedException("FMCommon.InsertLeerzeileToDatatable")
        End Function
        Public Function GetIdentFromPNR(ParamArray args() As Object) As Object
            Throw New NotImplementedException("FMCommon.GetIdentFromPNR")
        End Function
        Public Function AddCheckboxColumnToDG(ParamArray args() As Object) As Object
            Throw New NotImplementedException("FMCommon.AddCheckboxColumnToDG")
        End Function
        Public Function AddImageColumnToDG(ParamArray args() As Object) As Object
            Throw New NotImplementedException("FMCommon.AddImageColumnToDG")
        End Function
        Public Function GetMaxAutoIDFromTable(ParamArray args() As Object) As Object
            Throw New NotImplementedException("FMCommon.GetMaxAutoIDFromTable")
        End Function
        Public Function AddDatumColumnToDG(ParamArray args() As Object) As Object
            Throw New NotImplementedException("FMCommon.AddDatumColumnToDG")
        End Function
        Public Function GetNettoFlaecheOhneNOF(ParamArray args() As Object) As Object
            Throw New NotImplementedException("FMCommon.GetNettoFlaecheOhneNOF")
        End Function
        Public Function GetAnzahlParkplatz(ParamArray args() As Object) As Object
            Throw New NotImplementedException("FMCommon.GetAnzahlParkplatz")
        End Function
        Public Function GetLookup(ParamArray args() As Object) As Object
            Throw New NotImplementedException("FMCommon.GetLookup")
        End Function
        Public Function ToX14DateNulled(ParamArray args() As Object) As Object
            Throw New NotImplementedException("FMCommon.ToX14DateNulled")
        End Function
        Public Function ExistsDbObject(ParamArray args() As Object) As Object
            Throw New NotImplementedException("FMCommon.ExistsDbObject")
        End Function
    End Module

    Public Module FMLDB
        Public Function IsInUse(ParamArray args() As Object) As Object
            Throw New NotImplementedException("FMLDB.IsInUse")
        End Function
        Public Function SelectBDLList(ParamArray args() As Object) As Object
            Throw New NotImplementedException("FMLDB.SelectBDLList")
        End Function
        Public Function SelectStaatList(ParamArray args() As Object) As Object
            Throw New NotImplementedException("FMLDB.SelectStaatList")
        End Function
        Public Function InsertGSTBenAbschn(ParamArray args() As Object) As Object
            Throw New NotImplementedException("FMLDB.InsertGSTBenAbschn")
        End Function
        Public Function SelectKGList(ParamArray args() As Object) As Object
            Throw New NotImplementedException("FMLDB.SelectKGList")
        End Function
        Public Function SelectBEZList(ParamArray args() As Object) As Object
            Throw New NotImplementedException("FMLDB.SelectBEZList")
        End Function
        Public Function InsertGrundbuch(ParamArray args() As Object) As Object
            Throw New NotImplementedException("FMLDB.InsertGrundbuch")
        End Function
        Public Function UpdateGrundbuch(ParamArray args() As Object) As Object
            Throw New NotImplementedException("FMLDB.UpdateGrundbuch")
        End Function
        Public Function SelectGBList(ParamArray args() As Object) As Object
            Throw New NotImplementedException("FMLDB.SelectGBList")
        End Function
        Public Function SelectGRSTBenAbschn(ParamArray args() As Object) As Object
            Throw New NotImplementedException("FMLDB.SelectGRSTBenAbschn")
        End Function
        Public Function InsertGST(ParamArray args() As Object) As Object
            Throw New NotImplementedException("FMLDB.InsertGST")
        End Function
        Public Function InsertEZ(ParamArray args() As Object) As Object
            Throw New NotImplementedException("FMLDB.InsertEZ")
        End Function
        Public Function UpdateGSTBenAbschn(ParamArray args() As Object) As Object
            Throw New NotImplementedException("FMLDB.UpdateGSTBenAbschn")
        End Function
        Public Function InsertKG(ParamArray args() As Object) As Object
            Throw New NotImplementedException("FMLDB.InsertKG")
        End Function
        Public Function UpdateKG(ParamArray args() As Object) As Object
            Throw New NotImplementedException("FMLDB.UpdateKG")
        End Function
        Public Function SelectGEMList(ParamArray args() As Object) As Object
            Throw New NotImplementedException("FMLDB.SelectGEMList")
        End Function
        Public Function SelectGBDatenByGBnr(ParamArray args() As Object) As Object
            Throw New NotImplementedException("FMLDB.SelectGBDatenByGBnr")
        End Function
        Public Function ExistsGST(ParamArray args() As Object) As Object
            Throw New NotImplementedException("FMLDB.ExistsGST")
        End Function
        Public Function UpdateGST(ParamArray args() As Object) As Object
            Throw New NotImplementedException("FMLDB.UpdateGST")
        End Function
        Public Function DeleteGSTBenAbschn(ParamArray args() As Object) As Object
            Throw New NotImplementedException("FMLDB.DeleteGSTBenAbschn")
        End Function
        Public Function SelectKGDatenByKGnr(ParamArray args() As Object) As Object
            Throw New NotImplementedException("FMLDB.SelectKGDatenByKGnr")
        End Function
        Public Function SelectGRSTList(ParamArray args() As Object) As Object
            Throw New NotImplementedException("FMLDB.SelectGRSTList")
        End Function
        Public Function InsertBundesland(ParamArray args() As Object) As Object
            Throw New NotImplementedException("FMLDB.InsertBundesland")
        End Function
        Public Function InsertStaat(ParamArray args() As Object) As Object
            Throw New NotImplementedException("FMLDB.InsertStaat")
        End Function
        Public Function DeleteBundesland(ParamArray args() As Object) As Object
            Throw New NotImplementedException("FMLDB.DeleteBundesland")
        End Function
        Public Function UpdateBundesland(ParamArray args() As Object) As Object
            Throw New NotImplementedException("FMLDB.UpdateBundesland")
        End Function
        Public Function InsertBezirk(ParamArray args() As Object) As Object
            Throw New NotImplementedException("FMLDB.InsertBezirk")
        End Function
        Public Function UpdateBezirk(ParamArray args() As Object) As Object
            Throw New NotImplementedException("FMLDB.UpdateBezirk")
        End Function
        Public Function DeleteBezirk(ParamArray args() As Object) As Object
            Throw New NotImplementedException("FMLDB.DeleteBezirk")
        End Function
        Public Function InsertGemeinde(ParamArray args() As Object) As Object
            Throw New NotImplementedException("FMLDB.InsertGemeinde")
        End Function
        Public Function UpdateGemeinde(ParamArray args() As Object) As Object
            Throw New NotImplementedException("FMLDB.UpdateGemeinde")
        End Function
        Public Function DeleteGemeinde(ParamArray args() As Object) As Object
            Throw New NotImplementedException("FMLDB.DeleteGemeinde")
        End Function
        Public Function DeleteKatastralgemeinde(ParamArray args() As Object) As Object
            Throw New NotImplementedException("FMLDB.DeleteKatastralgemeinde")
        End Function
        Public Function DeleteGrundbuch(ParamArray args() As Object) As Object
            Throw New NotImplementedException("FMLDB.DeleteGrundbuch")
        End Function
        Public Function DeleteGST(ParamArray args() As Object) As Object
            Throw New NotImplementedException("FMLDB.DeleteGST")
        End Function
        Public Function SelectNutzung(ParamArray args() As Object) As Object
            Throw New NotImplementedException("FMLDB.SelectNutzung")
        End Function
        Public Function SelectBenArt(ParamArray args() As Object) As Object
            Throw New NotImplementedException("FMLDB.SelectBenArt")
        End Function
    End Module

    Public Module FMPerson
        Public Function PNRs2Names(ParamArray args() As Object) As Object
            Throw New NotImplementedException("FMPerson.PNRs2Names")
        End Function
        Public Function GetNextPNR(ParamArray args() As Object) As Object
            Throw New NotImplementedException("FMPerson.GetNextPNR")
        End Function
        Public Function InsertPerson(ParamArray args() As Object) As Object
            Throw New NotImplementedException("FMPerson.InsertPerson")
        End Function
    End Module

    Public Module FMLiegenschaftsLayer
        Public Function GetData(ParamArray args() As Object) As Object
            Throw New NotImplementedException("FMLiegenschaftsLayer.GetData")
        End Function
        Public Function GetLigUniverse(ParamArray args() As Object) As Object
            Throw New NotImplementedException("FMLiegenschaftsLayer.GetLigUniverse")
        End Function
        Public Function GetLiegZugwGrst_SS_SQL(ParamArray args() As Object) As Object
            Throw New NotImplementedException("FMLiegenschaftsLayer.GetLiegZugwGrst_SS_SQL")
        End Function
        Public Function GetsqlLiegZugwGrst_Man_SQL(ParamArray args() As Object) As Object
            Throw New NotImplementedException("FMLiegenschaftsLayer.GetsqlLiegZugwGrst_Man_SQL")
        End Function
        Public Function GetLiegDaten(ParamArray args() As Object) As Object
            Throw New NotImplementedException("FMLiegenschaftsLayer.GetLiegDaten")
        End Function
        Public Function GetObjekteByLiegId(ParamArray args() As Object) As Object
            Throw New NotImplementedException("FMLiegenschaftsLayer.GetObjekteByLiegId")
        End Function
        Public Function GetObjekteByLiegIUndObjektId(ParamArray args() As Object) As Object
            Throw New NotImplementedException("FMLiegenschaftsLayer.GetObjekteByLiegIUndObjektId")
        End Function
        Public Function GetLiegZugwGrst(ParamArray args() As Object) As Object
            Throw New NotImplementedException("FMLiegenschaftsLayer.GetLiegZugwGrst")
        End Function
        Public Function GetLiegZugwGrst_Man(ParamArray args() As Object) As Object
            Throw New NotImplementedException("FMLiegenschaftsLayer.GetLiegZugwGrst_Man")
        End Function
        Public Function SelectLiegList(ParamArray args() As Object) As Object
            Throw New NotImplementedException("FMLiegenschaftsLayer.SelectLiegList")
        End Function
        Public Function GetData_FensterSum(ParamArray args() As Object) As Object
            Throw New NotImplementedException("FMLiegenschaftsLayer.GetData_FensterSum")
        End Function
        Public Function GetData_TuerenSum(ParamArray args() As Object) As Object
            Throw New NotImplementedException("FMLiegenschaftsLayer.GetData_TuerenSum")
        End Function
        Public Function GetData_BefestigteFlaeche(ParamArray args() As Object) As Object
            Throw New NotImplementedException("FMLiegenschaftsLayer.GetData_BefestigteFlaeche")
        End Function
        Public Function GetData_GruenFlaeche(ParamArray args() As Object) As Object
            Throw New NotImplementedException("FMLiegenschaftsLayer.GetData_GruenFlaeche")
        End Function
        Public Function GetData_ParkplatzFlaeche(ParamArray args() As Object) As Object
            Throw New NotImplementedException("FMLiegenschaftsLayer.GetData_ParkplatzFlaeche")
        End Function
        Public Function GetData_MitarbeiterIntern(ParamArray args() As Object) As Object
            Throw New NotImplementedException("FMLiegenschaftsLayer.GetData_MitarbeiterIntern")
        End Function
        Public Function GetData_MitarbeiterExtern(ParamArray args() As Object) As Object
            Throw New NotImplementedException("FMLiegenschaftsLayer.GetData_MitarbeiterExtern")
        End Function
    End Module

    Public Module FMObjektHistorieLayer
        Public Function SelectObjHistorieObjId(ParamArray args() As Object) As Object
            Throw New NotImplementedException("FMObjektHistorieLayer.SelectObjHistorieObjId")
        End Function
        Public Function SelectObjProjeNr(ParamArray args() As Object) As Object
            Throw New NotImplementedException("FMObjektHistorieLayer.SelectObjProjeNr")
        End Function
        Public Function InsertObjHistorie(ParamArray args() As Object) As Object
            Throw New NotImplementedException("FMObjektHistorieLayer.InsertObjHistorie")
        End Function
        Public Function UpdateObjHistorie(ParamArray args() As Object) As Object
            Throw New NotImplementedException("FMObjektHistorieLayer.UpdateObjHistorie")
        End Function
        Public Function SelectObjHistorieDistEreignis(ParamArray args() As Object) As Object
            Throw New NotImplementedException("FMObjektHistorieLayer.SelectObjHistorieDistEreignis")
        End Function
        Public Function SelectObjHistorieLiegId(ParamArray args() As Object) As Object
            Throw New NotImplementedException("FMObjektHistorieLayer.SelectObjHistorieLiegId")
        End Function
        Public Function SelectObjHistorie(ParamArray args() As Object) As Object
            Throw New NotImplementedException("FMObjektHistorieLayer.SelectObjHistorie")
        End Function
        Public Function DeleteObjHistorie(ParamArray args() As Object) As Object
            Throw New NotImplementedException("FMObjektHistorieLayer.DeleteObjHistorie")
        End Function
    End Module

    Public Module FMDocuments
        Public Function IsPicture(ParamArray args() As Object) As Object
            Throw New NotImplementedException("FMDocuments.IsPicture")
        End Function
        Public Function CorrectPictureOrientation(ParamArray args() As Object) As Object
            Throw New NotImplementedException("FMDocuments.CorrectPictureOrientation")
        End Function
        Public Function CorrectPictureOrientationAndResize(ParamArray args() As Object) As Object
            Throw New NotImplementedException("FMDocuments.CorrectPictureOrientationAndResize")
        End Function
        Public Function GetDocumentCount(ParamArray args() As Object) As Object
            Throw New NotImplementedException("FMDocuments.GetDocumentCount")
        End Function
    End Module

    Public Module FMObjektLayer
        Public Function GetAlleObjekteZuEinerLiegenschaft(ParamArray args() As Object) As Object
            Throw New NotImplementedException("FMObjektLayer.GetAlleObjekteZuEinerLiegenschaft")
        End Function
        Public Function GetObjUniverse(ParamArray args() As Object) As Object
            Throw New NotImplementedException("FMObjektLayer.GetObjUniverse")
        End Function
        Public Function SelectObjektList(ParamArray args() As Object) As Object
            Throw New NotImplementedException("FMObjektLayer.SelectObjektList")
        End Function
        Public Function SelectGeschossNameList(ParamArray args() As Object) As Object
            Throw New NotImplementedException("FMObjektLayer.SelectGeschossNameList")
        End Function
    End Module

    Public Module FMWPFLayer
        Public Function SaveAdvancedDataGridAnsicht(ParamArray args() As Object) As Object
            Throw New NotImplementedException("FMWPFLayer.SaveAdvancedDataGridAnsicht")
        End Function
        Public Function ApplyListenansicht(ParamArray args() As Object) As Object
            Throw New NotImplementedException("FMWPFLayer.ApplyListenansicht")
        End Function
        Public Function RemoveTabColumnsFromTable(ParamArray args() As Object) As Object
            Throw New NotImplementedException("FMWPFLayer.RemoveTabColumnsFromTable")
        End Function
        Public Function DeleteADGVListenansicht(ParamArray args() As Object) As Object
            Throw New NotImplementedException("FMWPFLayer.DeleteADGVListenansicht")
        End Function
    End Module

    Public Module FMProzessDokumente
        Public Function GetLetztePreishistorieVertragsID(ParamArray args() As Object) As Object
            Throw New NotImplementedException("FMProzessDokumente.GetLetztePreishistorieVertragsID")
        End Function
    End Module

    Public Module FMWebPlan
        Public Function GetPlanImageFromPoint(ParamArray args() As Object) As Object
            Throw New NotImplementedException("FMWebPlan.GetPlanImageFromPoint")
        End Function
        Public Function GetPlanOverview(ParamArray args() As Object) As Object
            Throw New NotImplementedException("FMWebPlan.GetPlanOverview")
        End Function
    End Module

    Public Module FMPersonVirtuelle
        Public Function InsertVirtuellePerson(ParamArray args() As Object) As Object
            Throw New NotImplementedException("FMPersonVirtuelle.InsertVirtuellePerson")
        End Function
    End Module

    Public Module FMTerminLayer
        Public Function HandleTerminEvent(ParamArray args() As Object) As Object
            Throw New NotImplementedException("FMTerminLayer.HandleTerminEvent")
        End Function
    End Module

End Namespace
