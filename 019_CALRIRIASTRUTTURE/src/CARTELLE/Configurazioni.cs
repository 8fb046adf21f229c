/*
 * Keeps folder names as mutable static strings, each starting with a backslash for use after a
 * base directory, plus a per-instance web address that the constructor fills in.
 */
using Microsoft.VisualBasic;
using System.Windows.Forms;

namespace CALRIRIA.STRUTTURE.CARTELLE
{
    public class Configurazioni
    {
        public string PathDirAdozioniWeb;

        //SOTTO-DIRECTORY
        public static string Img = @"\IMG";
        public static string XSDDirectory = @"\XSD";
        public static string XMLDirectory = @"\XML";
        public static string ReportDirectory = @"\REPORT";
        public static string ApplicationDirectory = @"\";
        public static string PathFileTemp = @"\tmpProj\";
        public static string BackupDirectory = @"\BackupDB\";
        /// <summary>
        /// Ends in a name prefix, not a separator, so appended text continues the file name.
        /// </summary>
        public static string XMLGridDirectory = @"\XMLFILE\Grid_";
        public Configurazioni()
        {
            PathDirAdozioniWeb = "http://203.0.113.10:8021/ExpAdozioni/";
        }



    }//END STRUCT
}//END NAMESPACE
