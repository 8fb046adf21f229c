using System;

namespace CALRIRIA.ENTITA.LIC
{
    /// <summary>
    /// A program module licensed to the agency (one row of the agency's modules).
    /// </summary>
    public class MODULI_AGENZIA_LICENZIATARIA
    {
        public Int32 idAgenzia;
        public String Area = "";
        public String CodiceModulo = "";
        public Boolean Attivazione;
        public Int32 SortIndex;
    }
}
