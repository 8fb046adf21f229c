using DevExpress.Utils;
using DevExpress.XtraEditors;
using CALRIRIA.COSTANTI.Interfacce;
using Messaggio = CALRIRIA.COSTANTI.Interfacce.Messaggio;
using System;
using System.Diagnostics;
using System.IO;
using System.Net;
using System.Security.AccessControl;
using System.Security.Principal;
using System.Windows.Forms;

namespace FILE
{
    public static class MyFile
    {
        /// <summary>
        /// Adds an inheriting allow rule and a success audit rule for Account on iPath. Any
        /// failure, such as an unknown account or no right to change the audit list, returns false
        /// and nothing is applied.
        /// </summary>
        public static bool AddAttributiCartella(string iPath, string Account)
        {
            try
            {
                DirectoryInfo dirInfo = new DirectoryInfo(iPath);
                // AccessControlSections.All includes the audit list, which needs the security
                // privilege; without it this read throws and the method returns false.
                DirectorySecurity dirSecurity = dirInfo.GetAccessControl(AccessControlSections.All);
                FileSystemAccessRule fsAccessRule = new FileSystemAccessRule(new System.Security.Principal.NTAccount(Account),
                                FileSystemRights.ReadData | FileSystemRights.WriteData | FileSystemRights.AppendData | FileSystemRights.ReadExtendedAttributes | FileSystemRights.WriteExtendedAttributes | FileSystemRights.ExecuteFile | FileSystemRights.DeleteSubdirectoriesAndFiles | FileSystemRights.ReadAttributes | FileSystemRights.WriteAttributes | FileSystemRights.ReadPermissions,
                                InheritanceFlags.ContainerInherit | InheritanceFlags.ObjectInherit,
                                PropagationFlags.None,
                                AccessControlType.Allow);
                // The audit rule inherits only to subfolders, not files, unlike the access rule
                // above.
                FileSystemAuditRule fsAuditRule = new FileSystemAuditRule(new NTAccount(Account),
                                FileSystemRights.ReadData | FileSystemRights.WriteData | FileSystemRights.AppendData | FileSystemRights.ReadExtendedAttributes | FileSystemRights.WriteExtendedAttributes | FileSystemRights.ExecuteFile | FileSystemRights.DeleteSubdirectoriesAndFiles | FileSystemRights.ReadAttributes | FileSystemRights.WriteAttributes | FileSystemRights.ReadPermissions,
                                InheritanceFlags.ContainerInherit,
                                PropagationFlags.None, AuditFlags.Success);

                bool isModified = false;
                bool isModifiedAud = false;

                dirSecurity.ModifyAccessRule(AccessControlModification.Add, fsAccessRule, out isModified);
                dirSecurity.ModifyAuditRule(AccessControlModification.Add, fsAuditRule, out isModifiedAud);
                // Both rules are written in this one call, so either both apply or neither does.
                dirInfo.SetAccessControl(dirSecurity);
                return true;
            }
            catch
            {
                return false;
            }
        }

        /// <summary>
        /// Verifica se esiste un determinato file
        /// </summary>
        /// <param name="FilePath">Nome del file completo di percorso</param>
        /// <returns>True se il fie esiste oppure False</returns>
        public static bool ControllaSeEsisteFile(string FilePath)
        {
            if (File.Exists(FilePath))
            {
                return true;
            }
            else
            {
                return false;
            }
        }

        /// <summary>
        /// Scrive il contenuto di una stringa in un file
        /// </summary>
        /// <param name="iPath">Il path completo del file</param>
        /// <param name="NomeFile">Il nome del file da scrivere</param>
        /// <param name="iTesto">Il contenuto della stringa</param>
        /// <returns>True se l'operazione è stata fatta altrimenti falsa</returns>
        public static bool WriteFile(string iPath, string NomeFile, string iTesto)
        {
            try
            {
                // crea il file 
                String _file = iPath + NomeFile;
                if (File.Exists(_file))
                {
                    // The result of DeleteFile is ignored; if the delete fails, the StreamWriter
                    // below still overwrites the file because append is false.
                    DeleteFile(_file);
                }

                // Written with the default UTF-8 encoding.
                using (StreamWriter outStream = new StreamWriter(_file, false))
                {
                    outStream.Write(iTesto);
                    outStream.Close();
                }


                return true;
            }
            catch
            {
                return false;
            }
        }

        /// <summary>
        /// Legge il contenuto di un file di testo e lo ritorna come una stringa
        /// </summary>
        /// <param name="File">Il nome completo del file</param>
        /// <returns>Tutto il file riudotto a una sola linea</returns>
        public static string ReadFile(string File)
        {
            StreamReader sr = null;
            string riga = null;
            String text = "";

            sr = new StreamReader(File);
            riga = sr.ReadLine();
            while (riga != null)
            {
                text += riga;
                riga = sr.ReadLine();
            }
            sr.Close();
            sr.Dispose();
            return text;
        }

        /// <summary>
        /// Copia un file da un posto a un'altro
        /// </summary>
        /// <param name="FromFile">File sorgente con percorso</param>
        /// <param name="ToFile">File destinazione con percorso</param>
        /// <param name="FlagOverWrite">Sovrascrivere</param>
        /// <returns>Truese ha avuto successo false altrimenti</returns>
        public static bool Copyto(string FromFile, string ToFile, bool FlagOverWrite = false)
        {
            try
            {
                File.Copy(FromFile, ToFile, FlagOverWrite);
                return true;
            }
            catch
            {
                return false;
            }
        }

        /// <summary>
        /// Copia un file da un posto a un'altro
        /// </summary>
        /// <param name="FromFile">File sorgente con percorso</param>
        /// <param name="ToFile">File destinazione con percorso</param>
        /// <returns>Truese ha avuto successo false altrimenti</returns>
        public static bool CatAndCopyTo(string FromFile, string ToFile)
        {
            File.Copy(FromFile, ToFile, true);
            try
            {
                File.Delete(FromFile);
            }
            catch { }
            return true;
        }

        /// <summary>
        /// Cancella un determinato file
        /// </summary>
        /// <param name="File">Il nome completo del file</param>
        /// <returns>True se il file è stato canellato con successo</returns>
        public static bool DeleteFile(string File)
        {
            try
            {
                if (System.IO.File.Exists(File))
                {
                    System.IO.File.Delete(File);
                    return true;
                }
                else
                {
                    return true;
                }
            }
            catch
            {
                return false;
            }
        }

        /// <summary>
        /// Elenca tutti i file in un uina cartella
        /// </summary>
        /// <param name="iDirectoryRoot">Cartella di partenza</param>
        /// <param name="iPattern">Pattern da controllare</param>
        /// <returns>Un array di stringe</returns>
        public static string[] ListFile(string iDirectoryRoot, string iPattern)
        {
            // Only the top folder is searched, not subfolders; a missing folder throws.
            return System.IO.Directory.GetFiles(iDirectoryRoot, iPattern);

        }

        /// <summary>
        /// Apre un file
        /// </summary>
        /// <param name="pathToOpen">Percorso e nome del file</param>
        public static void ApriFile(string pathToOpen)
        {
            Process p = new Process();
            // The path is passed to explorer, which opens it with the program associated to its
            // type.
            ProcessStartInfo info = new ProcessStartInfo("C:\\WINDOWS\\explorer.exe", pathToOpen);
            p.StartInfo = info;
            p.Start();
        }

        /// <summary>
        /// Apre una cartella
        /// </summary>
        /// <param name="folderPath">Percorso della cartella</param>
        public static void OpenFolder(System.Windows.Forms.Form _FormChiamante, string folderPath, bool iMostraMessaggioErrore, ref string iErrore)
        {
            if (System.IO.Directory.Exists(folderPath))
            {
                var psi = new System.Diagnostics.ProcessStartInfo();
                psi.Arguments = folderPath;
                psi.FileName = "explorer.exe";
                System.Diagnostics.Process.Start(psi);
            }
            else
            {
                if (iMostraMessaggioErrore == true)
                {
                    iErrore = ($"{folderPath} Directory non esistente!");
                    CALRIRIA.UTILITY.MESSAGE.FLAYOUTMESSAGE.Mostra(_FormChiamante, "Esportazione Dati", iErrore, Messaggio.Tipo.ERRORE);
                }
            }
        }

        /// <summary>
        /// Esegue un file
        /// </summary>
        /// <param name="pathToOpen">Percorso e nome del file</param>
        public static void EseguiFile(string pathToOpen, string iParametri)
        {
            Process p = new Process();
            ProcessStartInfo info = new ProcessStartInfo(pathToOpen, iParametri);
            p.StartInfo = info;
            p.Start();
        }

        /// <summary>
        /// Apre un link internet
        /// </summary>
        /// <param name="link">Link da aprire</param>
        public static void GoToLink(string link)
        {
            var process = new Process();
            process.StartInfo.Verb = "open";
            // With the default UseShellExecute on .NET Framework, the link opens in the default
            // browser; any start failure is swallowed.
            process.StartInfo.FileName = link;
            process.StartInfo.CreateNoWindow = true;
            try
            {
                process.Start();
            }
            catch (Exception)
            {

            }
        }

        /// <summary>
        /// Legge una URL
        /// </summary>
        /// <param name="url">Invierndo un url si può eseguire oltre ad: link, operazioni http (Get, Post, ecc)</param>
        /// <param name="iErrore">Ritorna un errore</param>
        /// <returns>ritorna come stringa quanto ricevuto dalla chiamata web</returns>
        public static string GetCSVByWeb(string url, ref string iErrore)
        {

            HttpWebRequest requestWeb = (HttpWebRequest)WebRequest.Create(url);
            HttpWebResponse responseWeb = null;
            try
            {
                responseWeb = (HttpWebResponse)requestWeb.GetResponse();
            }
            catch (Exception ex)
            {
                iErrore = ex.ToString();
                return "";
            }

            StreamReader strmReader = new StreamReader(responseWeb.GetResponseStream());
            string endResult = strmReader.ReadToEnd();
            strmReader.Close();

            return endResult;
        }
    }



    public class Griglia
    {
        static public string GetNomeFileLayoutGriglia(string iinterfaccia)
        {
            // The file is per user and per screen: login 7 and interfaccia "Ordini" give
            // "7_Ordini.layout" in the grid folder.
            string Nome = CALRIRIA.STRUTTURE.Utente.UtenteConnesso.IdLogin + "_" + iinterfaccia + ".layout";
            return System.IO.Path.Combine(CALRIRIA.STRUTTURE.CARTELLE.Configurazioni.XMLGridDirectory, Nome);
        }
    }

}
