/*
 * Loads the DIZ_TIPODOCUMENTO records into the shared TipoDocumenti table and view, with errors
 * coming back through iErrore.
 */
using System.Data;
using CALRIRIA.DATABASE.Mapping.DATI.DIZ;
using CALRIRIA.STRUTTURE.InfoDataTable.DATI;


namespace CALRIRIA.CARICAMENTODATI.MAG
{
    public class TIPO_DOCUMENTI
    {

        public static void CaricaDati(ref string iErrore)
        {

            CALRIRIA.DATABASE.Mapping.DATI.DIZ.DIZ_TIPODOCUMENTO DTable = new DIZ_TIPODOCUMENTO();
            // This overload takes both a bool, false, and a string, empty, before the error
            // reference.
            CALRIRIA.STRUTTURE.InfoDataTable.DATI.TipoDocumenti._DtElencoDocumenti = DTable._GetRecord(DTable, false, "", ref iErrore);
            CALRIRIA.STRUTTURE.InfoDataTable.DATI.TipoDocumenti._DwElencoDocumenti = CALRIRIA.STRUTTURE.InfoDataTable.DATI.TipoDocumenti._DtElencoDocumenti.AsDataView();
        }
    }

}
