/*
 * Builds a per-user layout file path: the grid XML directory plus login id, underscore, interface
 * name and ".layout".
 */
using System.IO;
using CALRIRIA.STRUTTURE.CARTELLE;
using static CALRIRIA.STRUTTURE.Utente;


namespace CALRIRIA.GRIGLIA
{
    public class Utility
    {

        public static string GetNomeFileLayoutGriglia(string iinterfaccia)
        {
            return Path.Combine(Configurazioni.XMLGridDirectory, UtenteConnesso.IdLogin + "_" + iinterfaccia + ".layout");
        }





    }
}
