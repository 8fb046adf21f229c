/*
 * Builds the same one-column CaptionGriglia schema as the TemplateGriglia version, kept in its own
 * namespace for the users grid.
 */
using System;
using System.Data;

namespace CALRIRIA.STRUTTURE.InfoDataTable.CNF.TemplateGriglia_UTENTI
{
    public class CreaSchemaCaption
    {
        #region COSTRUTTORE CLASSE
        public CreaSchemaCaption() { }
        #endregion

        #region Creazione Schema ConstraintDataTale
        //XX GRID UTENTI XX
        public static DataTable CreaSchemaDtCaption()
        {
            //Crea schema di tabelle
            DataTable _MyDTCaptionGrid = new DataTable("CaptionGriglia");
			// Testo is the only column, typed as string, so each row carries one caption text.
			_MyDTCaptionGrid.Columns.Add("Testo", typeof(System.String));

            return _MyDTCaptionGrid;
        }
        #endregion

    }
}
