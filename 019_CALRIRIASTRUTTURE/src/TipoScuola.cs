/*
 * Groups school-type value types under an otherwise empty class: one set of static grade flags for
 * the agency and a per-province record.
 */
using System;
using System.Security;
using System.Security.Cryptography;
using System.Windows.Forms;




namespace CALRIRIA.STRUTTURE
{
    public class TipoScuola
    {
        #region COSTRUTTORE CLASSE
        public TipoScuola() { }
        #endregion

        #region STRUCTURE


        #region STRUCTURE Agenzia Flag ScuoleMM ScuoleEE ScuoleSU
        public struct AgenziaFlag
        {
            public static Boolean ScuoleMM;
            public static Boolean ScuoleEE;
            public static Boolean ScuoleSU;
        };
        #endregion

        #region STRUCTURE TIPO PROVINCE
        /// <summary>
        /// Instance fields, unlike AgenziaFlag, so each element of
        /// ModuleProvince.ElencoProvince_Scuole carries its own three grade flags.
        /// </summary>
        public struct Province
        {
            public Int32 IdProvincia;
            public String SiglaProvincia;
            public String DenominazioneProvincia;
            public Boolean ScuoleMM;
            public Boolean ScuoleEE;
            public Boolean ScuoleSU;
        }; //END STRUCT
        #endregion


        #endregion


    }//END STRUCT
}//END NAMESPACE
