/*
 * Describes a publisher for statistics, with its code, name, sigla, the group it rolls up into, a
 * group flag, a percentage and three school-grade flags. Both constructors reset the struct first
 * and differ only in whether they take a sigla.
 */
using System;
using System.Windows.Forms;

namespace CALRIRIA.STRUTTURE.Statistiche
{
    public struct Editori
    {
        public double CODED;
        public String EDITORE;

        public String SIGLA;

        public double CodRaggruppato;
        public String Gruppo;

        public Boolean isgruppo;
        public double percentuale;

        //FLAG UTILZZATO PER VISUALIZZARE I DATI IN BASE AL GRADO DI SCUOLA SELEZIONATO
        public Boolean ScuoleSU;
        public Boolean ScuoleMM;
        public Boolean ScuoleEE;




        /// <summary>
        /// The sigla argument comes after the group name, so positional callers must keep that
        /// order.
        /// </summary>
        public Editori(double icoded, string iEditore, double iCodRaggruppato, string iGruppo, string iSigla, Boolean iisGruppo,
                                Boolean iScuoleSU, Boolean iScuoleMM, Boolean iScuoleEE)
        {
            // Zeroes all fields, so percentuale is already 0 before its explicit assignment below.
            this = new Editori();
			this.CODED = icoded;
			this.EDITORE = iEditore;
			this.CodRaggruppato = iCodRaggruppato;
            this.SIGLA = iSigla;
            this.Gruppo = iGruppo;
            this.isgruppo = iisGruppo;
            this.percentuale = 0;

            this.ScuoleSU = iScuoleSU;
            this.ScuoleMM = iScuoleMM;
            this.ScuoleEE = iScuoleEE;
        }

        /// <summary>
        /// Has no sigla parameter, so SIGLA is left null by the reset.
        /// </summary>
        public Editori(double icoded, string iEditore, double iCodRaggruppato, string iGruppo, Boolean iisGruppo,
                                Boolean iScuoleSU, Boolean iScuoleMM, Boolean iScuoleEE)
        {
            this = new Editori();
			this.CODED = icoded;
			this.EDITORE = iEditore;
			this.CodRaggruppato = iCodRaggruppato;
			this.Gruppo = iGruppo;
			this.isgruppo = iisGruppo;
			this.percentuale = 0;

            this.ScuoleSU = iScuoleSU;
            this.ScuoleMM = iScuoleMM;
            this.ScuoleEE = iScuoleEE;
        }



    }
}
