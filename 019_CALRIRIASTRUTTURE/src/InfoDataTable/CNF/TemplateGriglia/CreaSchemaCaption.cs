/*
 * Builds an empty DataTable named CaptionGriglia with one string column, Testo, to hold grid
 * caption rows.
 */
using System;
using System.Data;

namespace CALRIRIA.STRUTTURE.InfoDataTable.CNF.TemplateGriglia
{
    public class CreaSchemaCaption
    {
        #region COSTRUTTORE CLASSE
        public CreaSchemaCaption() { }
        #endregion

        #region Creazione Schema DataTable Caption Griglia
        /// <summary>
        /// Static, and it allocates a new table on each call, so separate callers never share rows.
        /// </summary>
        public static DataTable CreaSchemaDtCaption()
        {
            //Crea schema di tabelle
            DataTable _MyDTCaptionGrid = new DataTable("CaptionGriglia");
            _MyDTCaptionGrid.Columns.Add("Testo", typeof(System.String));

            return _MyDTCaptionGrid;
        }
        #endregion

    }
}
