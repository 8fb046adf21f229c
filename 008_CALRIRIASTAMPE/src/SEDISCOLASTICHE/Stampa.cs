/*
 * Opens a modal print preview of a school-site data sheet from a flat JSON string. _StampaToscana
 * passes the raw JSON to JsonReportMapper, which regroups it into a nested JObject with sections,
 * index-aligned arrays and preformatted label strings. That JObject goes both into the report's
 * constructor, along with the school year, and into its DataSource. The preview then opens over
 * the given owner window.
 */
using System;
using System.Windows.Forms;
using DevExpress.XtraReports.UI;
using CALRIRIA.STAMPE.SEDI_SCOLASTICHE.REPORT;
using Newtonsoft.Json;
using Newtonsoft.Json.Linq;

namespace CALRIRIA.STAMPE.SEDISCOLASTICHE
{
    public static class Stampa
    {
        /// <summary>
        /// Runs synchronously: parsing, building the report and showing the preview dialog all
        /// happen before it returns. Any exception from parsing or from the report propagates to
        /// the caller.
        /// </summary>
        public static void _StampaToscana(string AnnoScolastico, string iJson, string iTitoloTipoStampa, IWin32Window iOwner, ref string iErrore)
        {
            var ObjJson = iJson;

            // JObject.Parse throws if the text is not valid JSON or its root is not an object.
            var transformedJson = JsonReportMapper.MapToReportJson(ObjJson);

            var Report = new CALRIRIA.STAMPE.SEDI_SCOLASTICHE.REPORT.Rpt_SediScolastiche_FoglioScuola_Toscana_XTRA(AnnoScolastico, transformedJson);

            // The report receives the same mapped object twice: once through its constructor and
            // once here as its data source.
            Report.DataSource = transformedJson; // Imposta il DataSource manualmente
            var printTool = new DevExpress.XtraReports.UI.ReportPrintTool(Report, false);
            printTool.ShowPreviewDialog(iOwner, DevExpress.LookAndFeel.UserLookAndFeel.Default);
        }

        private static class JsonReportMapper
        {
            /// <summary>
            /// Reads fixed key names from the flat source object. Keys that are missing leave the
            /// matching target field null or empty, so a partial input still yields a report with
            /// the full section layout.
            /// </summary>
            public static JObject MapToReportJson(string rawJson)
            {
                var source = JObject.Parse(rawJson);
                var report = new JObject();

                report["Header"] = new JObject
                {
                    ["Ragione_sociale"] = source["Ragione_sociale"],
                    ["Codice_ministeriale"] = source["Codice_ministeriale"],
                    ["Tipologia_istituto"] = source["Tipologia_istituto"],
                    ["Descrizione"] = source["Descrizione"],
                    ["Istituto_di_riferimento"] = source["Istituto_di_riferimento"],
                    ["Indirizzo"] = source["Indirizzo"],
                    ["CAP"] = source["CAP"],
                    ["Città"] = source["Città"],
                    ["Provincia"] = source["Provincia"],
                    ["Partita_IVA"] = source["Partita_IVA"],
                    ["Raccolto_da"] = source["Vice"]
                };

                report["Contatti"] = new JObject
                {
                    ["Dominio_email_istituzionale"] = source["Dominio_email_istituzionale"],
                    ["Email"] = source["Email"],
                    ["Sito_web"] = source["Sito_web"],
                    ["Telefono_tipo_1"] = source["Telefono_tipo_1"],
                    ["Telefono_numero_1"] = source["Telefono_numero_1"],
                    ["Telefono_tipo_2"] = source["Telefono_tipo_2"],
                    ["Telefono_numero_2"] = source["Telefono_numero_2"],
                    ["Telefono_tipo_3"] = source["Telefono_tipo_3"],
                    ["Telefono_numero_3"] = source["Telefono_numero_3"],
                    ["Telefono_tipo_4"] = source["Telefono_tipo_4"],
                    ["Telefono_numero_4"] = source["Telefono_numero_4"]
                };

                report["Dirigenza"] = new JObject
                {
                    ["Dirigente_scolastico"] = source["Dirigente_scolastico"],
                    ["Segreteria"] = source["Segreteria"],
                    ["Direttore_amministrativo"] = source["Direttore_amministrativo"],
                    ["Vice"] = source["Vice"],
                    ["Segreteria_didattica"] = source["Segreteria_didattica"],
                    ["Responsabile_biblioteca"] = source["Responsabile_biblioteca"]
                };

                // Several fields are renamed from their source keys here. Chiusure is always empty
                // and Registro_elettronico is a fixed literal, not read from the input.
                report["Sostegno"] = new JObject
                {
                    ["Coordinatore"] = source["Animatore_digitale"],
                    ["Passaggio"] = source["Passaggio"],
                    ["Giorno_mercato"] = source["Giorni_di_mercato"],
                    ["Seggio"] = source["Seggio"],
                    ["Chiusure"] = "",
                    ["Patrono"] = source["Patrono"],
                    ["Limitazioni_traffico"] = source["Limitazioni_di_traffico"],
                    ["Comodato"] = source["Descrizione_comodato_duso"],
                    ["Registro_elettronico"] = "Spaggiari Classeviva"
                };

                var sezioni = new JArray();
                var classi = new JArray();
                var alunni = new JArray();
                int totaleClassi = 0;
                int totaleAlunni = 0;

                // Scans up to five school-level rows. A row is kept only when Sezioni_i is
                // non-blank, and each kept row appends one entry to each of sezioni, classi and
                // alunni, so the three arrays stay index-aligned. Example: Sezioni_2 = " Primaria
                // ", Classi_2 = "4" gives "2 - Primaria", "4" at the same position.
                for (int i = 1; i <= 5; i++)
                {
                    var sezione = source[$"Sezioni_{i}"]?.ToString();
                    if (!string.IsNullOrWhiteSpace(sezione))
                    {
                        var sezioneCombined = i.ToString() + " - " + sezione.Trim();
                        var classeCount = source[$"Classi_{i}"]?.ToString();
                        // The key with a space, "Alunni _i", is only a fallback used when Alunni_i
                        // is missing.
                        var alunnaCount = source[$"Alunni_{i}"]?.ToString() ?? source[$"Alunni _{i}"]?.ToString();

                        int nClassi = 0, nAlunni = 0;
                        // A count that does not parse as an integer still goes into its array as
                        // text but adds nothing to the totals. With Classi values "3" and "x", the
                        // arrays hold both strings and TotaliClassi is "3".
                        if (int.TryParse(classeCount, out nClassi)) totaleClassi += nClassi;
                        if (int.TryParse(alunnaCount, out nAlunni)) totaleAlunni += nAlunni;

                        sezioni.Add(sezioneCombined ?? "");
                        classi.Add(classeCount ?? "");
                        alunni.Add(alunnaCount ?? "");
                    }
                }

                report["Sezioni"] = sezioni;
                report["Classi"] = classi;
                report["Alunni"] = alunni;
                report["Totali"] = new JObject
                {
                    ["TotaliClassi"] = totaleClassi.ToString(),
                    ["TotaliAlunni"] = totaleAlunni.ToString()
                };

                var inizioLezioni1_6 = new JArray();
                for (int i = 1; i <= 6; i++)
                {
                    // Missing or empty times become six spaces, so each label keeps a visible
                    // width. Example: Inizio_lezione_3 = "09:50" gives "3° ora :  <b>09:50</b>",
                    // while slot 1 uses the "Inizio Mattino" label instead.
                    var ora = source[$"Inizio_lezione_{i}"]?.ToString() ?? "";
                    if (string.IsNullOrEmpty(ora)) ora = "      ";
                    switch (i)
                    {
                        case 1: // 1
                            ora = $"Inizio Mattino :  <b>{ora}</b>";
                            break;
                        default:
                            ora = $"{i}° ora :  <b>{ora}</b>";
                            break;
                    }
                    inizioLezioni1_6.Add(ora ?? "");
                }
                report["InizioLezioni_1_6"] = inizioLezioni1_6;

                var InizioLezioni_7_10 = new JArray();
                for (int i = 7; i <= 10; i++)
                {
                    var ora = source[$"Inizio_lezione_{i}"]?.ToString() ?? "";
                    // Uses the same padding and label format as the first six slots, split into a
                    // separate array for lessons 7 to 10.
                    if (string.IsNullOrEmpty(ora)) ora = "      ";
                    ora = $"{i}° ora :  <b>{ora}</b>";
                    InizioLezioni_7_10.Add(ora ?? "");
                }
                report["InizioLezioni_7_10"] = InizioLezioni_7_10;

                var intervalli = new JArray();

                // A blank first entry is placed ahead of the interval lines. The array ends up
                // with six entries: blank, start and end for intervals 1 and 2, then Uscita.
                var Intervallo = "                ";
                intervalli.Add(Intervallo ?? "");

                for (int i = 1; i <= 2; i++)
                {
                    // The six-space padding applies only when the key is missing; a present but
                    // empty value yields empty bold tags.
                    var inizio = source[$"Inizio_intervallo_{i}"]?.ToString() ?? "      ";
                    inizio = $"Inizio Intervallo :  <b>{inizio}</b>";
                    intervalli.Add(inizio ?? "");
                    var fine = source[$"Fine_intervallo_{i}"]?.ToString() ?? "      ";
                    fine = $"Fine Intervallo :  <b>{fine}</b>";
                    intervalli.Add(fine ?? "");
                }

                // The exit time is read from the fourth interval's end key.
                var Uscita = source[$"Fine_intervallo_{4}"]?.ToString() ?? "      ";
                Uscita = $"Uscita :  <b>{Uscita}</b>";
                intervalli.Add(Uscita ?? "");

                report["Intervalli"] = intervalli;

                var Mensa = new JArray();
                // Lunch times come from interval 5, with an empty value when the key is missing.
                // The last two entries are fixed labels with no time, giving four entries in all.
                var myInizioMensa = source[$"Inizio_intervallo_{5}"]?.ToString() ?? "";
                myInizioMensa = $"Inizio Mensa :  <b>{myInizioMensa}</b>";
                Mensa.Add(myInizioMensa ?? "");
                var myFineMensa = source[$"Fine_intervallo_{5}"]?.ToString() ?? "";
                myFineMensa = $"Fine Mensa :  <b>{myFineMensa}</b>";
                Mensa.Add(myFineMensa ?? "");
                var myInizioIntervallo = "Inizio Intervallo :      ";
                Mensa.Add(myInizioIntervallo ?? "");
                var myFineIntervallo = "Fine Intervallo :      ";
                Mensa.Add(myFineIntervallo ?? "");
                report["Mensa"] = Mensa;



                // The Specializzazioni section is added only when the source has that key;
                // otherwise the report object has no such property.
                if (source["Specializzazioni"] != null)
                {
                    report["Specializzazioni"] = new JObject
                    {
                        ["Specializzazioni"] = source["Specializzazioni"],
                    };
                }

                report["Note"] = source["Note_estese"];

                var vacanze = new JArray();
                // Builds up to five holiday ranges as "da - a". A range is kept when either end is
                // non-blank, so a missing end still appears. Example: Ferie_da_1 = "A" with no
                // Ferie_a_1 gives "A - ".
                for (int i = 1; i <= 5; i++)
                {
                    var da = source[$"Ferie_da_{i}"]?.ToString();
                    var a = source[$"Ferie_a_{i}"]?.ToString();
                    if (!string.IsNullOrWhiteSpace(da) || !string.IsNullOrWhiteSpace(a))
                        vacanze.Add($"{da} - {a}");
                }
                report["Vacanze"] = vacanze;

                return report;
            }
        }
    }
}
