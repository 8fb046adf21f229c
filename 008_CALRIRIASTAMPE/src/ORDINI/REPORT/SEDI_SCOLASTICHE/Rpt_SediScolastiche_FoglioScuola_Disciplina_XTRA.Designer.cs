using DevExpress.XtraReports.UI;
using System;
using System.Data.SqlClient;
using System.Drawing;
using System.Windows.Forms;
using System.Collections.Generic;

using CALRIRIA.STRUTTURE;
using CALRIRIA.STAMPE;

using CALRIRIA.ENTITA;



namespace CALRIRIA.STAMPE.ORDINI.REPORT.SEDI_SCOLASTICHE
{
    public partial class  Rpt_SediScolastiche_FoglioScuola_Disciplina_XTRA : DevExpress.XtraReports.UI.XtraReport
    {
        /// <summary>
        /// Builds the A4 layout: bands group by CodSede, then Sort descending, then Codice_Docenti,
        /// with detail rows beneath.
        /// </summary>
        private void InitializeComponent() {
            Area3 = new DevExpress.XtraReports.UI.DetailBand();
            CodSedeScuole1 = new DevExpress.XtraReports.UI.XRLabel();
            CodiceGruppoMaterie1 = new DevExpress.XtraReports.UI.XRLabel();
            Titolo1 = new DevExpress.XtraReports.UI.XRLabel();
            Nome1 = new DevExpress.XtraReports.UI.XRLabel();
            Cognome1 = new DevExpress.XtraReports.UI.XRLabel();
            Denominazione1 = new DevExpress.XtraReports.UI.XRLabel();
            Sesso1 = new DevExpress.XtraReports.UI.XRLabel();
            DataNascita1 = new DevExpress.XtraReports.UI.XRLabel();
            ComuneNascita1 = new DevExpress.XtraReports.UI.XRLabel();
            ProvNascita1 = new DevExpress.XtraReports.UI.XRLabel();
            CodFis1 = new DevExpress.XtraReports.UI.XRLabel();
            Materia1 = new DevExpress.XtraReports.UI.XRLabel();
            CodScuoleScuole1 = new DevExpress.XtraReports.UI.XRLabel();
            Presidenza1 = new DevExpress.XtraReports.UI.XRLabel();
            Indirizzo1 = new DevExpress.XtraReports.UI.XRLabel();
            Comune1 = new DevExpress.XtraReports.UI.XRLabel();
            Prov1 = new DevExpress.XtraReports.UI.XRLabel();
            Cap1 = new DevExpress.XtraReports.UI.XRLabel();
            Telefono11 = new DevExpress.XtraReports.UI.XRLabel();
            TipoTelefono11 = new DevExpress.XtraReports.UI.XRLabel();
            Telefono21 = new DevExpress.XtraReports.UI.XRLabel();
            TipoTelefono21 = new DevExpress.XtraReports.UI.XRLabel();
            Email1 = new DevExpress.XtraReports.UI.XRLabel();
            GiornoLibero1 = new DevExpress.XtraReports.UI.XRLabel();
            ISNote1 = new DevExpress.XtraReports.UI.XRLabel();
            xAlnerel1 = new DevExpress.XtraReports.UI.XRLabel();
            id1 = new DevExpress.XtraReports.UI.XRLabel();
            CodiceDocenti1 = new DevExpress.XtraReports.UI.XRLabel();
            Classe1 = new DevExpress.XtraReports.UI.XRLabel();
            sezione1 = new DevExpress.XtraReports.UI.XRLabel();
            CodiceSperimMappa1 = new DevExpress.XtraReports.UI.XRLabel();
            CodiceSpecializMappa1 = new DevExpress.XtraReports.UI.XRLabel();
            CodMaterie1 = new DevExpress.XtraReports.UI.XRLabel();
            Disciplina1 = new DevExpress.XtraReports.UI.XRLabel();
            Idutente1 = new DevExpress.XtraReports.UI.XRLabel();
            Utente1 = new DevExpress.XtraReports.UI.XRLabel();
            DataIns1 = new DevExpress.XtraReports.UI.XRLabel();
            DataMod1 = new DevExpress.XtraReports.UI.XRLabel();
            OraPomeriggioInizio1 = new DevExpress.XtraReports.UI.XRLabel();
            OraPomeriggioFine1 = new DevExpress.XtraReports.UI.XRLabel();
            OraPomeriggioIntInizio1 = new DevExpress.XtraReports.UI.XRLabel();
            OraPomeriggioIntFine1 = new DevExpress.XtraReports.UI.XRLabel();
            codForteSistema1 = new DevExpress.XtraReports.UI.XRLabel();
            DescTipoIstituto1 = new DevExpress.XtraReports.UI.XRLabel();
            DescCaratteristica1 = new DevExpress.XtraReports.UI.XRLabel();
            CodIstitutoRif1 = new DevExpress.XtraReports.UI.XRLabel();
            Text42 = new DevExpress.XtraReports.UI.XRLabel();
            Text44 = new DevExpress.XtraReports.UI.XRLabel();
            Apice11 = new DevExpress.XtraReports.UI.XRLabel();
            Apice21 = new DevExpress.XtraReports.UI.XRLabel();
            Text45 = new DevExpress.XtraReports.UI.XRLabel();
            Apice31 = new DevExpress.XtraReports.UI.XRLabel();
            GroupHeaderArea2 = new DevExpress.XtraReports.UI.GroupHeaderBand();
            GroupHeaderArea3 = new DevExpress.XtraReports.UI.GroupHeaderBand();
            Text62 = new DevExpress.XtraReports.UI.XRLabel();
            GroupHeaderArea1 = new DevExpress.XtraReports.UI.GroupHeaderBand();
            TextDenominazione = new DevExpress.XtraReports.UI.XRLabel();
            GroupFooterArea1 = new DevExpress.XtraReports.UI.GroupFooterBand();
            GroupFooterArea3 = new DevExpress.XtraReports.UI.GroupFooterBand();
            GroupFooterArea2 = new DevExpress.XtraReports.UI.GroupFooterBand();
            Area1 = new DevExpress.XtraReports.UI.ReportHeaderBand();
            Area2 = new DevExpress.XtraReports.UI.PageHeaderBand();
            Text2 = new DevExpress.XtraReports.UI.XRLabel();
            Text3 = new DevExpress.XtraReports.UI.XRLabel();
            Text5 = new DevExpress.XtraReports.UI.XRLabel();
            Text6 = new DevExpress.XtraReports.UI.XRLabel();
            Text7 = new DevExpress.XtraReports.UI.XRLabel();
            Text8 = new DevExpress.XtraReports.UI.XRLabel();
            Text9 = new DevExpress.XtraReports.UI.XRLabel();
            Text10 = new DevExpress.XtraReports.UI.XRLabel();
            Text11 = new DevExpress.XtraReports.UI.XRLabel();
            Text12 = new DevExpress.XtraReports.UI.XRLabel();
            Text13 = new DevExpress.XtraReports.UI.XRLabel();
            Text14 = new DevExpress.XtraReports.UI.XRLabel();
            Text15 = new DevExpress.XtraReports.UI.XRLabel();
            Text16 = new DevExpress.XtraReports.UI.XRLabel();
            Text17 = new DevExpress.XtraReports.UI.XRLabel();
            Text18 = new DevExpress.XtraReports.UI.XRLabel();
            Text19 = new DevExpress.XtraReports.UI.XRLabel();
            Text20 = new DevExpress.XtraReports.UI.XRLabel();
            Text21 = new DevExpress.XtraReports.UI.XRLabel();
            Text22 = new DevExpress.XtraReports.UI.XRLabel();
            Text23 = new DevExpress.XtraReports.UI.XRLabel();
            Text24 = new DevExpress.XtraReports.UI.XRLabel();
            Text25 = new DevExpress.XtraReports.UI.XRLabel();
            Text26 = new DevExpress.XtraReports.UI.XRLabel();
            Text28 = new DevExpress.XtraReports.UI.XRLabel();
            Text29 = new DevExpress.XtraReports.UI.XRLabel();
            Text30 = new DevExpress.XtraReports.UI.XRLabel();
            Text31 = new DevExpress.XtraReports.UI.XRLabel();
            Text32 = new DevExpress.XtraReports.UI.XRLabel();
            Text33 = new DevExpress.XtraReports.UI.XRLabel();
            Text34 = new DevExpress.XtraReports.UI.XRLabel();
            Text35 = new DevExpress.XtraReports.UI.XRLabel();
            Text36 = new DevExpress.XtraReports.UI.XRLabel();
            Text37 = new DevExpress.XtraReports.UI.XRLabel();
            Text38 = new DevExpress.XtraReports.UI.XRLabel();
            Text39 = new DevExpress.XtraReports.UI.XRLabel();
            Text40 = new DevExpress.XtraReports.UI.XRLabel();
            Text41 = new DevExpress.XtraReports.UI.XRLabel();
            Text111 = new DevExpress.XtraReports.UI.XRLabel();
            Text112 = new DevExpress.XtraReports.UI.XRLabel();
            Text113 = new DevExpress.XtraReports.UI.XRLabel();
            Text114 = new DevExpress.XtraReports.UI.XRLabel();
            Text115 = new DevExpress.XtraReports.UI.XRLabel();
            Text116 = new DevExpress.XtraReports.UI.XRLabel();
            Text117 = new DevExpress.XtraReports.UI.XRLabel();
            Text118 = new DevExpress.XtraReports.UI.XRLabel();
            Datadistampa1 = new DevExpress.XtraReports.UI.XRPageInfo();
            Area4 = new DevExpress.XtraReports.UI.ReportFooterBand();
            Area5 = new DevExpress.XtraReports.UI.PageFooterBand();
            PaginaNdiM1 = new DevExpress.XtraReports.UI.XRPageInfo();
            Text58 = new DevExpress.XtraReports.UI.XRLabel();
            Text59 = new DevExpress.XtraReports.UI.XRLabel();
            Text57 = new DevExpress.XtraReports.UI.XRLabel();
            xSabatoChiuso = new DevExpress.XtraReports.UI.CalculatedField();
            xSeggio = new DevExpress.XtraReports.UI.CalculatedField();
            topMarginBand1 = new DevExpress.XtraReports.UI.TopMarginBand();
            bottomMarginBand1 = new DevExpress.XtraReports.UI.BottomMarginBand();
            Line1 = new DevExpress.XtraReports.UI.XRLine();
            Text65 = new DevExpress.XtraReports.UI.XRLabel();
            Text49 = new DevExpress.XtraReports.UI.XRLabel();
            Text47 = new DevExpress.XtraReports.UI.XRLabel();
            Text1 = new DevExpress.XtraReports.UI.XRLabel();
            Text64 = new DevExpress.XtraReports.UI.XRLabel();
            Text131 = new DevExpress.XtraReports.UI.XRLabel();
            Text128 = new DevExpress.XtraReports.UI.XRLabel();
            Text130 = new DevExpress.XtraReports.UI.XRLabel();
            Text127 = new DevExpress.XtraReports.UI.XRLabel();
            Subreport1 = new DevExpress.XtraReports.UI.XRSubreport();
            Text56 = new DevExpress.XtraReports.UI.XRLabel();
            Text125 = new DevExpress.XtraReports.UI.XRLabel();
            Picture1 = new DevExpress.XtraReports.UI.XRPictureBox();
            ((System.ComponentModel.ISupportInitialize)(this)).BeginInit();
            // 
            // Area3
            // 
            this.Area3.Controls.AddRange(new DevExpress.XtraReports.UI.XRControl[] {
                                CodSedeScuole1, CodiceGruppoMaterie1, Titolo1, Nome1, Cognome1, Denominazione1, 
                                Sesso1, DataNascita1, ComuneNascita1, ProvNascita1, CodFis1, Materia1, CodScuoleScuole1, 
                                Presidenza1, Indirizzo1, Comune1, Prov1, Cap1, Telefono11, TipoTelefono11, Telefono21, 
                                TipoTelefono21, Email1, GiornoLibero1, ISNote1, xAlnerel1, id1, CodiceDocenti1, Classe1, 
                                sezione1, CodiceSperimMappa1, CodiceSpecializMappa1, CodMaterie1, Disciplina1, 
                                Idutente1, Utente1, DataIns1, DataMod1, OraPomeriggioInizio1, OraPomeriggioFine1, 
                                OraPomeriggioIntInizio1, OraPomeriggioIntFine1, codForteSistema1, DescTipoIstituto1, 
                                DescCaratteristica1, CodIstitutoRif1, Text42, Text44, Apice11, Text1, Apice21, Text47, 
                                Text45, Apice31, Text49});
            this.Area3.HeightF = 15F;
            this.Area3.Name = "Area3";
            this.Area3.Padding = new DevExpress.XtraPrinting.PaddingInfo(0, 0, 0, 0, 100F);
            this.Area3.TextAlignment = DevExpress.XtraPrinting.TextAlignment.TopLeft;
            // 
            // CodSedeScuole1
            // 
            this.CodSedeScuole1.BackColor = System.Drawing.Color.Transparent;
            this.CodSedeScuole1.BorderColor = System.Drawing.Color.Black;
            this.CodSedeScuole1.Borders = DevExpress.XtraPrinting.BorderSide.None;
            this.CodSedeScuole1.BorderWidth = 1F;
            this.CodSedeScuole1.CanGrow = false;
            this.CodSedeScuole1.ExpressionBindings.AddRange(new DevExpress.XtraReports.UI.ExpressionBinding[] {
                                    new DevExpress.XtraReports.UI.ExpressionBinding("BeforePrint", "Text", "[CodSede_Scuole]")});
            this.CodSedeScuole1.Font = new System.Drawing.Font("Arial", 10F);
            this.CodSedeScuole1.ForeColor = System.Drawing.Color.Black;
            this.CodSedeScuole1.LocationFloat = new DevExpress.Utils.PointFloat(1.491213E+08F, 0F);
            this.CodSedeScuole1.Name = "CodSedeScuole1";
            this.CodSedeScuole1.Padding = new DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100F);
            this.CodSedeScuole1.SizeF = new System.Drawing.SizeF(897.7778F, 15.34722F);
            this.CodSedeScuole1.TextAlignment = DevExpress.XtraPrinting.TextAlignment.TopLeft;
            // 
            // CodiceGruppoMaterie1
            // 
            this.CodiceGruppoMaterie1.BackColor = System.Drawing.Color.Transparent;
            this.CodiceGruppoMaterie1.BorderColor = System.Drawing.Color.Black;
            this.CodiceGruppoMaterie1.Borders = DevExpress.XtraPrinting.BorderSide.None;
            this.CodiceGruppoMaterie1.BorderWidth = 1F;
            this.CodiceGruppoMaterie1.CanGrow = false;
            this.CodiceGruppoMaterie1.ExpressionBindings.AddRange(new DevExpress.XtraReports.UI.ExpressionBinding[] {
                                    new DevExpress.XtraReports.UI.ExpressionBinding("BeforePrint", "Text", "[CodiceGruppoMaterie]")});
            this.CodiceGruppoMaterie1.Font = new System.Drawing.Font("Arial", 10F);
            this.CodiceGruppoMaterie1.ForeColor = System.Drawing.Color.Black;
            this.CodiceGruppoMaterie1.LocationFloat = new DevExpress.Utils.PointFloat(1.491204E+08F, 0F);
            this.CodiceGruppoMaterie1.Name = "CodiceGruppoMaterie1";
            this.CodiceGruppoMaterie1.Padding = new DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100F);
            this.CodiceGruppoMaterie1.SizeF = new System.Drawing.SizeF(897.7778F, 15.34722F);
            this.CodiceGruppoMaterie1.TextAlignment = DevExpress.XtraPrinting.TextAlignment.TopLeft;
            // 
            // Titolo1
            // 
            this.Titolo1.BackColor = System.Drawing.Color.Transparent;
            this.Titolo1.BorderColor = System.Drawing.Color.Black;
            this.Titolo1.Borders = DevExpress.XtraPrinting.BorderSide.None;
            this.Titolo1.BorderWidth = 1F;
            this.Titolo1.CanGrow = false;
            this.Titolo1.ExpressionBindings.AddRange(new DevExpress.XtraReports.UI.ExpressionBinding[] {
                                    new DevExpress.XtraReports.UI.ExpressionBinding("BeforePrint", "Text", "[Titolo]")});
            this.Titolo1.Font = new System.Drawing.Font("Arial", 10F);
            this.Titolo1.ForeColor = System.Drawing.Color.Black;
            this.Titolo1.LocationFloat = new DevExpress.Utils.PointFloat(1.491186E+08F, 0F);
            this.Titolo1.Name = "Titolo1";
            this.Titolo1.Padding = new DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100F);
            this.Titolo1.SizeF = new System.Drawing.SizeF(897.7778F, 15.34722F);
            this.Titolo1.TextAlignment = DevExpress.XtraPrinting.TextAlignment.TopLeft;
            // 
            // Nome1
            // 
            this.Nome1.BackColor = System.Drawing.Color.Transparent;
            this.Nome1.BorderColor = System.Drawing.Color.Black;
            this.Nome1.Borders = DevExpress.XtraPrinting.BorderSide.None;
            this.Nome1.BorderWidth = 1F;
            this.Nome1.CanGrow = false;
            this.Nome1.ExpressionBindings.AddRange(new DevExpress.XtraReports.UI.ExpressionBinding[] {
                                    new DevExpress.XtraReports.UI.ExpressionBinding("BeforePrint", "Text", "[Nome]")});
            this.Nome1.Font = new System.Drawing.Font("Arial", 10F);
            this.Nome1.ForeColor = System.Drawing.Color.Black;
            this.Nome1.LocationFloat = new DevExpress.Utils.PointFloat(1.491181E+08F, 0F);
            this.Nome1.Name = "Nome1";
            this.Nome1.Padding = new DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100F);
            this.Nome1.SizeF = new System.Drawing.SizeF(403.125F, 15.34722F);
            this.Nome1.TextAlignment = DevExpress.XtraPrinting.TextAlignment.TopLeft;
            // 
            // Cognome1
            // 
            this.Cognome1.BackColor = System.Drawing.Color.Transparent;
            this.Cognome1.BorderColor = System.Drawing.Color.Black;
            this.Cognome1.Borders = DevExpress.XtraPrinting.BorderSide.None;
            this.Cognome1.BorderWidth = 1F;
            this.Cognome1.CanGrow = false;
            this.Cognome1.ExpressionBindings.AddRange(new DevExpress.XtraReports.UI.ExpressionBinding[] {
                                    new DevExpress.XtraReports.UI.ExpressionBinding("BeforePrint", "Text", "[Cognome]")});
            this.Cognome1.Font = new System.Drawing.Font("Arial", 10F);
            this.Cognome1.ForeColor = System.Drawing.Color.Black;
            this.Cognome1.LocationFloat = new DevExpress.Utils.PointFloat(1.491177E+08F, 0F);
            this.Cognome1.Name = "Cognome1";
            this.Cognome1.Padding = new DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100F);
            this.Cognome1.SizeF = new System.Drawing.SizeF(438.75F, 15.34722F);
            this.Cognome1.TextAlignment = DevExpress.XtraPrinting.TextAlignment.TopLeft;
            // 
            // Denominazione1
            // 
            this.Denominazione1.BackColor = System.Drawing.Color.Transparent;
            this.Denominazione1.BorderColor = System.Drawing.Color.Black;
            this.Denominazione1.Borders = DevExpress.XtraPrinting.BorderSide.None;
            this.Denominazione1.BorderWidth = 1F;
            this.Denominazione1.CanGrow = false;
            this.Denominazione1.ExpressionBindings.AddRange(new DevExpress.XtraReports.UI.ExpressionBinding[] {
                                    new DevExpress.XtraReports.UI.ExpressionBinding("BeforePrint", "Text", "[Denominazione]")});
            this.Denominazione1.Font = new System.Drawing.Font("Arial", 10F);
            this.Denominazione1.ForeColor = System.Drawing.Color.Black;
            this.Denominazione1.LocationFloat = new DevExpress.Utils.PointFloat(1.491168E+08F, 0F);
            this.Denominazione1.Name = "Denominazione1";
            this.Denominazione1.Padding = new DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100F);
            this.Denominazione1.SizeF = new System.Drawing.SizeF(897.7778F, 15.34722F);
            this.Denominazione1.TextAlignment = DevExpress.XtraPrinting.TextAlignment.TopLeft;
            // 
            // Sesso1
            // 
            this.Sesso1.BackColor = System.Drawing.Color.Transparent;
            this.Sesso1.BorderColor = System.Drawing.Color.Black;
            this.Sesso1.Borders = DevExpress.XtraPrinting.BorderSide.None;
            this.Sesso1.BorderWidth = 1F;
            this.Sesso1.CanGrow = false;
            this.Sesso1.ExpressionBindings.AddRange(new DevExpress.XtraReports.UI.ExpressionBinding[] {
                                    new DevExpress.XtraReports.UI.ExpressionBinding("BeforePrint", "Text", "[Sesso]")});
            this.Sesso1.Font = new System.Drawing.Font("Arial", 10F);
            this.Sesso1.ForeColor = System.Drawing.Color.Black;
            this.Sesso1.LocationFloat = new DevExpress.Utils.PointFloat(1.491159E+08F, 0F);
            this.Sesso1.Name = "Sesso1";
            this.Sesso1.Padding = new DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100F);
            this.Sesso1.SizeF = new System.Drawing.SizeF(897.7778F, 15.34722F);
            this.Sesso1.TextAlignment = DevExpress.XtraPrinting.TextAlignment.TopLeft;
            // 
            // DataNascita1
            // 
            this.DataNascita1.BackColor = System.Drawing.Color.Transparent;
            this.DataNascita1.BorderColor = System.Drawing.Color.Black;
            this.DataNascita1.Borders = DevExpress.XtraPrinting.BorderSide.None;
            this.DataNascita1.BorderWidth = 1F;
            this.DataNascita1.CanGrow = false;
            this.DataNascita1.ExpressionBindings.AddRange(new DevExpress.XtraReports.UI.ExpressionBinding[] {
                                    new DevExpress.XtraReports.UI.ExpressionBinding("BeforePrint", "Text", "[DataNascita]")});
            this.DataNascita1.Font = new System.Drawing.Font("Arial", 10F);
            this.DataNascita1.ForeColor = System.Drawing.Color.Black;
            this.DataNascita1.LocationFloat = new DevExpress.Utils.PointFloat(1.49115E+08F, 0F);
            this.DataNascita1.Name = "DataNascita1";
            this.DataNascita1.Padding = new DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100F);
            this.DataNascita1.SizeF = new System.Drawing.SizeF(897.7778F, 15.34722F);
            this.DataNascita1.TextAlignment = DevExpress.XtraPrinting.TextAlignment.TopLeft;
            // 
            // ComuneNascita1
            // 
            this.ComuneNascita1.BackColor = System.Drawing.Color.Transparent;
            this.ComuneNascita1.BorderColor = System.Drawing.Color.Black;
            this.ComuneNascita1.Borders = DevExpress.XtraPrinting.BorderSide.None;
            this.ComuneNascita1.BorderWidth = 1F;
            this.ComuneNascita1.CanGrow = false;
            this.ComuneNascita1.ExpressionBindings.AddRange(new DevExpress.XtraReports.UI.ExpressionBinding[] {
                                    new DevExpress.XtraReports.UI.ExpressionBinding("BeforePrint", "Text", "[ComuneNascita]")});
            this.ComuneNascita1.Font = new System.Drawing.Font("Arial", 10F);
            this.ComuneNascita1.ForeColor = System.Drawing.Color.Black;
            this.ComuneNascita1.LocationFloat = new DevExpress.Utils.PointFloat(1.491146E+08F, 0F);
            this.ComuneNascita1.Name = "ComuneNascita1";
            this.ComuneNascita1.Padding = new DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100F);
            this.ComuneNascita1.SizeF = new System.Drawing.SizeF(333.8195F, 15.34722F);
            this.ComuneNascita1.TextAlignment = DevExpress.XtraPrinting.TextAlignment.TopLeft;
            // 
            // ProvNascita1
            // 
            this.ProvNascita1.BackColor = System.Drawing.Color.Transparent;
            this.ProvNascita1.BorderColor = System.Drawing.Color.Black;
            this.ProvNascita1.Borders = DevExpress.XtraPrinting.BorderSide.None;
            this.ProvNascita1.BorderWidth = 1F;
            this.ProvNascita1.CanGrow = false;
            this.ProvNascita1.ExpressionBindings.AddRange(new DevExpress.XtraReports.UI.ExpressionBinding[] {
                                    new DevExpress.XtraReports.UI.ExpressionBinding("BeforePrint", "Text", "[ProvNascita]")});
            this.ProvNascita1.Font = new System.Drawing.Font("Arial", 10F);
            this.ProvNascita1.ForeColor = System.Drawing.Color.Black;
            this.ProvNascita1.LocationFloat = new DevExpress.Utils.PointFloat(1.491144E+08F, 0F);
            this.ProvNascita1.Name = "ProvNascita1";
            this.ProvNascita1.Padding = new DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100F);
            this.ProvNascita1.SizeF = new System.Drawing.SizeF(260.6945F, 15.34722F);
            this.ProvNascita1.TextAlignment = DevExpress.XtraPrinting.TextAlignment.TopLeft;
            // 
            // CodFis1
            // 
            this.CodFis1.BackColor = System.Drawing.Color.Transparent;
            this.CodFis1.BorderColor = System.Drawing.Color.Black;
            this.CodFis1.Borders = DevExpress.XtraPrinting.BorderSide.None;
            this.CodFis1.BorderWidth = 1F;
            this.CodFis1.CanGrow = false;
            this.CodFis1.ExpressionBindings.AddRange(new DevExpress.XtraReports.UI.ExpressionBinding[] {
                                    new DevExpress.XtraReports.UI.ExpressionBinding("BeforePrint", "Text", "[CodFis]")});
            this.CodFis1.Font = new System.Drawing.Font("Arial", 10F);
            this.CodFis1.ForeColor = System.Drawing.Color.Black;
            this.CodFis1.LocationFloat = new DevExpress.Utils.PointFloat(1.491135E+08F, 0F);
            this.CodFis1.Name = "CodFis1";
            this.CodFis1.Padding = new DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100F);
            this.CodFis1.SizeF = new System.Drawing.SizeF(897.7778F, 15.34722F);
            this.CodFis1.TextAlignment = DevExpress.XtraPrinting.TextAlignment.TopLeft;
            // 
            // Materia1
            // 
            this.Materia1.BackColor = System.Drawing.Color.Transparent;
            this.Materia1.BorderColor = System.Drawing.Color.Black;
            this.Materia1.Borders = DevExpress.XtraPrinting.BorderSide.None;
            this.Materia1.BorderWidth = 1F;
            this.Materia1.CanGrow = false;
            this.Materia1.ExpressionBindings.AddRange(new DevExpress.XtraReports.UI.ExpressionBinding[] {
                                    new DevExpress.XtraReports.UI.ExpressionBinding("BeforePrint", "Text", "[Materia]")});
            this.Materia1.Font = new System.Drawing.Font("Arial", 10F);
            this.Materia1.ForeColor = System.Drawing.Color.Black;
            this.Materia1.LocationFloat = new DevExpress.Utils.PointFloat(1.491126E+08F, 0F);
            this.Materia1.Name = "Materia1";
            this.Materia1.Padding = new DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100F);
            this.Materia1.SizeF = new System.Drawing.SizeF(897.7778F, 15.34722F);
            this.Materia1.TextAlignment = DevExpress.XtraPrinting.TextAlignment.TopLeft;
            // 
            // CodScuoleScuole1
            // 
            this.CodScuoleScuole1.BackColor = System.Drawing.Color.Transparent;
            this.CodScuoleScuole1.BorderColor = System.Drawing.Color.Black;
            this.CodScuoleScuole1.Borders = DevExpress.XtraPrinting.BorderSide.None;
            this.CodScuoleScuole1.BorderWidth = 1F;
            this.CodScuoleScuole1.CanGrow = false;
            this.CodScuoleScuole1.ExpressionBindings.AddRange(new DevExpress.XtraReports.UI.ExpressionBinding[] {
                                    new DevExpress.XtraReports.UI.ExpressionBinding("BeforePrint", "Text", "[CodScuole_Scuole]")});
            this.CodScuoleScuole1.Font = new System.Drawing.Font("Arial", 10F);
            this.CodScuoleScuole1.ForeColor = System.Drawing.Color.Black;
            this.CodScuoleScuole1.LocationFloat = new DevExpress.Utils.PointFloat(1.49112E+08F, 0F);
            this.CodScuoleScuole1.Name = "CodScuoleScuole1";
            this.CodScuoleScuole1.Padding = new DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100F);
            this.CodScuoleScuole1.SizeF = new System.Drawing.SizeF(511.0417F, 15.34722F);
            this.CodScuoleScuole1.TextAlignment = DevExpress.XtraPrinting.TextAlignment.TopLeft;
            // 
            // Presidenza1
            // 
            this.Presidenza1.BackColor = System.Drawing.Color.Transparent;
            this.Presidenza1.BorderColor = System.Drawing.Color.Black;
            this.Presidenza1.Borders = DevExpress.XtraPrinting.BorderSide.None;
            this.Presidenza1.BorderWidth = 1F;
            this.Presidenza1.CanGrow = false;
            this.Presidenza1.ExpressionBindings.AddRange(new DevExpress.XtraReports.UI.ExpressionBinding[] {
                                    new DevExpress.XtraReports.UI.ExpressionBinding("BeforePrint", "Text", "[Presidenza]")});
            this.Presidenza1.Font = new System.Drawing.Font("Arial", 10F);
            this.Presidenza1.ForeColor = System.Drawing.Color.Black;
            this.Presidenza1.LocationFloat = new DevExpress.Utils.PointFloat(1.491111E+08F, 0F);
            this.Presidenza1.Name = "Presidenza1";
            this.Presidenza1.Padding = new DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100F);
            this.Presidenza1.SizeF = new System.Drawing.SizeF(897.7778F, 15.34722F);
            this.Presidenza1.TextAlignment = DevExpress.XtraPrinting.TextAlignment.TopLeft;
            // 
            // Indirizzo1
            // 
            this.Indirizzo1.BackColor = System.Drawing.Color.Transparent;
            this.Indirizzo1.BorderColor = System.Drawing.Color.Black;
            this.Indirizzo1.Borders = DevExpress.XtraPrinting.BorderSide.None;
            this.Indirizzo1.BorderWidth = 1F;
            this.Indirizzo1.CanGrow = false;
            this.Indirizzo1.ExpressionBindings.AddRange(new DevExpress.XtraReports.UI.ExpressionBinding[] {
                                    new DevExpress.XtraReports.UI.ExpressionBinding("BeforePrint", "Text", "[Indirizzo]")});
            this.Indirizzo1.Font = new System.Drawing.Font("Arial", 10F);
            this.Indirizzo1.ForeColor = System.Drawing.Color.Black;
            this.Indirizzo1.LocationFloat = new DevExpress.Utils.PointFloat(1.491102E+08F, 0F);
            this.Indirizzo1.Name = "Indirizzo1";
            this.Indirizzo1.Padding = new DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100F);
            this.Indirizzo1.SizeF = new System.Drawing.SizeF(897.7778F, 15.34722F);
            this.Indirizzo1.TextAlignment = DevExpress.XtraPrinting.TextAlignment.TopLeft;
            // 
            // Comune1
            // 
            this.Comune1.BackColor = System.Drawing.Color.Transparent;
            this.Comune1.BorderColor = System.Drawing.Color.Black;
            this.Comune1.Borders = DevExpress.XtraPrinting.BorderSide.None;
            this.Comune1.BorderWidth = 1F;
            this.Comune1.CanGrow = false;
            this.Comune1.ExpressionBindings.AddRange(new DevExpress.XtraReports.UI.ExpressionBinding[] {
                                    new DevExpress.XtraReports.UI.ExpressionBinding("BeforePrint", "Text", "[Comune]")});
            this.Comune1.Font = new System.Drawing.Font("Arial", 10F);
            this.Comune1.ForeColor = System.Drawing.Color.Black;
            this.Comune1.LocationFloat = new DevExpress.Utils.PointFloat(1.491093E+08F, 0F);
            this.Comune1.Name = "Comune1";
            this.Comune1.Padding = new DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100F);
            this.Comune1.SizeF = new System.Drawing.SizeF(897.7778F, 15.34722F);
            this.Comune1.TextAlignment = DevExpress.XtraPrinting.TextAlignment.TopLeft;
            // 
            // Prov1
            // 
            this.Prov1.BackColor = System.Drawing.Color.Transparent;
            this.Prov1.BorderColor = System.Drawing.Color.Black;
            this.Prov1.Borders = DevExpress.XtraPrinting.BorderSide.None;
            this.Prov1.BorderWidth = 1F;
            this.Prov1.CanGrow = false;
            this.Prov1.ExpressionBindings.AddRange(new DevExpress.XtraReports.UI.ExpressionBinding[] {
                                    new DevExpress.XtraReports.UI.ExpressionBinding("BeforePrint", "Text", "[Prov]")});
            this.Prov1.Font = new System.Drawing.Font("Arial", 10F);
            this.Prov1.ForeColor = System.Drawing.Color.Black;
            this.Prov1.LocationFloat = new DevExpress.Utils.PointFloat(1.491084E+08F, 0F);
            this.Prov1.Name = "Prov1";
            this.Prov1.Padding = new DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100F);
            this.Prov1.SizeF = new System.Drawing.SizeF(897.7778F, 15.34722F);
            this.Prov1.TextAlignment = DevExpress.XtraPrinting.TextAlignment.TopLeft;
            // 
            // Cap1
            // 
            this.Cap1.BackColor = System.Drawing.Color.Transparent;
            this.Cap1.BorderColor = System.Drawing.Color.Black;
            this.Cap1.Borders = DevExpress.XtraPrinting.BorderSide.None;
            this.Cap1.BorderWidth = 1F;
            this.Cap1.CanGrow = false;
            this.Cap1.ExpressionBindings.AddRange(new DevExpress.XtraReports.UI.ExpressionBinding[] {
                                    new DevExpress.XtraReports.UI.ExpressionBinding("BeforePrint", "Text", "[Cap]")});
            this.Cap1.Font = new System.Drawing.Font("Arial", 10F);
            this.Cap1.ForeColor = System.Drawing.Color.Black;
            this.Cap1.LocationFloat = new DevExpress.Utils.PointFloat(1.491075E+08F, 0F);
            this.Cap1.Name = "Cap1";
            this.Cap1.Padding = new DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100F);
            this.Cap1.SizeF = new System.Drawing.SizeF(897.7778F, 15.34722F);
            this.Cap1.TextAlignment = DevExpress.XtraPrinting.TextAlignment.TopLeft;
            // 
            // Telefono11
            // 
            this.Telefono11.BackColor = System.Drawing.Color.Transparent;
            this.Telefono11.BorderColor = System.Drawing.Color.Black;
            this.Telefono11.Borders = DevExpress.XtraPrinting.BorderSide.None;
            this.Telefono11.BorderWidth = 1F;
            this.Telefono11.CanGrow = false;
            this.Telefono11.ExpressionBindings.AddRange(new DevExpress.XtraReports.UI.ExpressionBinding[] {
                                    new DevExpress.XtraReports.UI.ExpressionBinding("BeforePrint", "Text", "[Telefono1]")});
            this.Telefono11.Font = new System.Drawing.Font("Arial", 10F);
            this.Telefono11.ForeColor = System.Drawing.Color.Black;
            this.Telefono11.LocationFloat = new DevExpress.Utils.PointFloat(1.491071E+08F, 0F);
            this.Telefono11.Name = "Telefono11";
            this.Telefono11.Padding = new DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100F);
            this.Telefono11.SizeF = new System.Drawing.SizeF(430.2778F, 15.34722F);
            this.Telefono11.TextAlignment = DevExpress.XtraPrinting.TextAlignment.TopLeft;
            // 
            // TipoTelefono11
            // 
            this.TipoTelefono11.BackColor = System.Drawing.Color.Transparent;
            this.TipoTelefono11.BorderColor = System.Drawing.Color.Black;
            this.TipoTelefono11.Borders = DevExpress.XtraPrinting.BorderSide.None;
            this.TipoTelefono11.BorderWidth = 1F;
            this.TipoTelefono11.CanGrow = false;
            this.TipoTelefono11.ExpressionBindings.AddRange(new DevExpress.XtraReports.UI.ExpressionBinding[] {
                                    new DevExpress.XtraReports.UI.ExpressionBinding("BeforePrint", "Text", "[TipoTelefono1]")});
            this.TipoTelefono11.Font = new System.Drawing.Font("Arial", 10F);
            this.TipoTelefono11.ForeColor = System.Drawing.Color.Black;
            this.TipoTelefono11.LocationFloat = new DevExpress.Utils.PointFloat(1.491062E+08F, 0F);
            this.TipoTelefono11.Name = "TipoTelefono11";
            this.TipoTelefono11.Padding = new DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100F);
            this.TipoTelefono11.SizeF = new System.Drawing.SizeF(897.7778F, 15.34722F);
            this.TipoTelefono11.TextAlignment = DevExpress.XtraPrinting.TextAlignment.TopLeft;
            // 
            // Telefono21
            // 
            this.Telefono21.BackColor = System.Drawing.Color.Transparent;
            this.Telefono21.BorderColor = System.Drawing.Color.Black;
            this.Telefono21.Borders = DevExpress.XtraPrinting.BorderSide.None;
            this.Telefono21.BorderWidth = 1F;
            this.Telefono21.CanGrow = false;
            this.Telefono21.ExpressionBindings.AddRange(new DevExpress.XtraReports.UI.ExpressionBinding[] {
                                    new DevExpress.XtraReports.UI.ExpressionBinding("BeforePrint", "Text", "[Telefono2]")});
            this.Telefono21.Font = new System.Drawing.Font("Arial", 10F);
            this.Telefono21.ForeColor = System.Drawing.Color.Black;
            this.Telefono21.LocationFloat = new DevExpress.Utils.PointFloat(1.491053E+08F, 0F);
            this.Telefono21.Name = "Telefono21";
            this.Telefono21.Padding = new DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100F);
            this.Telefono21.SizeF = new System.Drawing.SizeF(897.7778F, 15.34722F);
            this.Telefono21.TextAlignment = DevExpress.XtraPrinting.TextAlignment.TopLeft;
            // 
            // TipoTelefono21
            // 
            this.TipoTelefono21.BackColor = System.Drawing.Color.Transparent;
            this.TipoTelefono21.BorderColor = System.Drawing.Color.Black;
            this.TipoTelefono21.Borders = DevExpress.XtraPrinting.BorderSide.None;
            this.TipoTelefono21.BorderWidth = 1F;
            this.TipoTelefono21.CanGrow = false;
            this.TipoTelefono21.ExpressionBindings.AddRange(new DevExpress.XtraReports.UI.ExpressionBinding[] {
                                    new DevExpress.XtraReports.UI.ExpressionBinding("BeforePrint", "Text", "[TipoTelefono2]")});
            this.TipoTelefono21.Font = new System.Drawing.Font("Arial", 10F);
            this.TipoTelefono21.ForeColor = System.Drawing.Color.Black;
            this.TipoTelefono21.LocationFloat = new DevExpress.Utils.PointFloat(1.491044E+08F, 0F);
            this.TipoTelefono21.Name = "TipoTelefono21";
            this.TipoTelefono21.Padding = new DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100F);
            this.TipoTelefono21.SizeF = new System.Drawing.SizeF(897.7778F, 15.34722F);
            this.TipoTelefono21.TextAlignment = DevExpress.XtraPrinting.TextAlignment.TopLeft;
            // 
            // Email1
            // 
            this.Email1.BackColor = System.Drawing.Color.Transparent;
            this.Email1.BorderColor = System.Drawing.Color.Black;
            this.Email1.Borders = DevExpress.XtraPrinting.BorderSide.None;
            this.Email1.BorderWidth = 1F;
            this.Email1.CanGrow = false;
            this.Email1.ExpressionBindings.AddRange(new DevExpress.XtraReports.UI.ExpressionBinding[] {
                                    new DevExpress.XtraReports.UI.ExpressionBinding("BeforePrint", "Text", "[Email]")});
            this.Email1.Font = new System.Drawing.Font("Arial", 10F);
            this.Email1.ForeColor = System.Drawing.Color.Black;
            this.Email1.LocationFloat = new DevExpress.Utils.PointFloat(1.491037E+08F, 0F);
            this.Email1.Name = "Email1";
            this.Email1.Padding = new DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100F);
            this.Email1.SizeF = new System.Drawing.SizeF(659.6528F, 15.34722F);
            this.Email1.TextAlignment = DevExpress.XtraPrinting.TextAlignment.TopLeft;
            // 
            // GiornoLibero1
            // 
            this.GiornoLibero1.BackColor = System.Drawing.Color.Transparent;
            this.GiornoLibero1.BorderColor = System.Drawing.Color.Black;
            this.GiornoLibero1.Borders = DevExpress.XtraPrinting.BorderSide.None;
            this.GiornoLibero1.BorderWidth = 1F;
            this.GiornoLibero1.CanGrow = false;
            this.GiornoLibero1.ExpressionBindings.AddRange(new DevExpress.XtraReports.UI.ExpressionBinding[] {
                                    new DevExpress.XtraReports.UI.ExpressionBinding("BeforePrint", "Text", "[GiornoLibero]")});
            this.GiornoLibero1.Font = new System.Drawing.Font("Arial", 10F);
            this.GiornoLibero1.ForeColor = System.Drawing.Color.Black;
            this.GiornoLibero1.LocationFloat = new DevExpress.Utils.PointFloat(1.491028E+08F, 0F);
            this.GiornoLibero1.Name = "GiornoLibero1";
            this.GiornoLibero1.Padding = new DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100F);
            this.GiornoLibero1.SizeF = new System.Drawing.SizeF(897.7778F, 15.34722F);
            this.GiornoLibero1.TextAlignment = DevExpress.XtraPrinting.TextAlignment.TopLeft;
            // 
            // ISNote1
            // 
            this.ISNote1.BackColor = System.Drawing.Color.Transparent;
            this.ISNote1.BorderColor = System.Drawing.Color.Black;
            this.ISNote1.Borders = DevExpress.XtraPrinting.BorderSide.None;
            this.ISNote1.BorderWidth = 1F;
            this.ISNote1.CanGrow = false;
            this.ISNote1.ExpressionBindings.AddRange(new DevExpress.XtraReports.UI.ExpressionBinding[] {
                                    new DevExpress.XtraReports.UI.ExpressionBinding("BeforePrint", "Text", "[ISNote]")});
            this.ISNote1.Font = new System.Drawing.Font("Arial", 10F);
            this.ISNote1.ForeColor = System.Drawing.Color.Black;
            this.ISNote1.LocationFloat = new DevExpress.Utils.PointFloat(1.49101E+08F, 0F);
            this.ISNote1.Name = "ISNote1";
            this.ISNote1.Padding = new DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100F);
            this.ISNote1.SizeF = new System.Drawing.SizeF(897.7778F, 15.34722F);
            this.ISNote1.TextAlignment = DevExpress.XtraPrinting.TextAlignment.TopLeft;
            // 
            // xAlnerel1
            // 
            this.xAlnerel1.BackColor = System.Drawing.Color.Transparent;
            this.xAlnerel1.BorderColor = System.Drawing.Color.Black;
            this.xAlnerel1.Borders = DevExpress.XtraPrinting.BorderSide.None;
            this.xAlnerel1.BorderWidth = 1F;
            this.xAlnerel1.CanGrow = false;
            this.xAlnerel1.ExpressionBindings.AddRange(new DevExpress.XtraReports.UI.ExpressionBinding[] {
                                    new DevExpress.XtraReports.UI.ExpressionBinding("BeforePrint", "Text", "[xAlnerel]")});
            this.xAlnerel1.Font = new System.Drawing.Font("Arial", 10F);
            this.xAlnerel1.ForeColor = System.Drawing.Color.Black;
            this.xAlnerel1.LocationFloat = new DevExpress.Utils.PointFloat(1.491001E+08F, 0F);
            this.xAlnerel1.Name = "xAlnerel1";
            this.xAlnerel1.Padding = new DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100F);
            this.xAlnerel1.SizeF = new System.Drawing.SizeF(897.7778F, 15.34722F);
            this.xAlnerel1.TextAlignment = DevExpress.XtraPrinting.TextAlignment.TopLeft;
            // 
            // id1
            // 
            this.id1.BackColor = System.Drawing.Color.Transparent;
            this.id1.BorderColor = System.Drawing.Color.Black;
            this.id1.Borders = DevExpress.XtraPrinting.BorderSide.None;
            this.id1.BorderWidth = 1F;
            this.id1.CanGrow = false;
            this.id1.ExpressionBindings.AddRange(new DevExpress.XtraReports.UI.ExpressionBinding[] {
                                    new DevExpress.XtraReports.UI.ExpressionBinding("BeforePrint", "Text", "[id]")});
            this.id1.Font = new System.Drawing.Font("Arial", 10F);
            this.id1.ForeColor = System.Drawing.Color.Black;
            this.id1.LocationFloat = new DevExpress.Utils.PointFloat(1.490992E+08F, 0F);
            this.id1.Name = "id1";
            this.id1.Padding = new DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100F);
            this.id1.SizeF = new System.Drawing.SizeF(897.7778F, 15.34722F);
            this.id1.TextAlignment = DevExpress.XtraPrinting.TextAlignment.TopLeft;
            // 
            // CodiceDocenti1
            // 
            this.CodiceDocenti1.BackColor = System.Drawing.Color.Transparent;
            this.CodiceDocenti1.BorderColor = System.Drawing.Color.Black;
            this.CodiceDocenti1.Borders = DevExpress.XtraPrinting.BorderSide.None;
            this.CodiceDocenti1.BorderWidth = 1F;
            this.CodiceDocenti1.CanGrow = false;
            this.CodiceDocenti1.ExpressionBindings.AddRange(new DevExpress.XtraReports.UI.ExpressionBinding[] {
                                    new DevExpress.XtraReports.UI.ExpressionBinding("BeforePrint", "Text", "[Codice_Docenti]")});
            this.CodiceDocenti1.Font = new System.Drawing.Font("Arial", 10F);
            this.CodiceDocenti1.ForeColor = System.Drawing.Color.Black;
            this.CodiceDocenti1.LocationFloat = new DevExpress.Utils.PointFloat(1.490983E+08F, 0F);
            this.CodiceDocenti1.Name = "CodiceDocenti1";
            this.CodiceDocenti1.Padding = new DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100F);
            this.CodiceDocenti1.SizeF = new System.Drawing.SizeF(897.7778F, 15.34722F);
            this.CodiceDocenti1.TextAlignment = DevExpress.XtraPrinting.TextAlignment.TopLeft;
            // 
            // Classe1
            // 
            this.Classe1.BackColor = System.Drawing.Color.Transparent;
            this.Classe1.BorderColor = System.Drawing.Color.Black;
            this.Classe1.Borders = DevExpress.XtraPrinting.BorderSide.None;
            this.Classe1.BorderWidth = 1F;
            this.Classe1.CanGrow = false;
            this.Classe1.ExpressionBindings.AddRange(new DevExpress.XtraReports.UI.ExpressionBinding[] {
                                    new DevExpress.XtraReports.UI.ExpressionBinding("BeforePrint", "Text", "[Classe]")});
            this.Classe1.Font = new System.Drawing.Font("Arial", 10F);
            this.Classe1.ForeColor = System.Drawing.Color.Black;
            this.Classe1.LocationFloat = new DevExpress.Utils.PointFloat(1.490979E+08F, 0F);
            this.Classe1.Name = "Classe1";
            this.Classe1.Padding = new DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100F);
            this.Classe1.SizeF = new System.Drawing.SizeF(333.8195F, 15.34722F);
            this.Classe1.TextAlignment = DevExpress.XtraPrinting.TextAlignment.TopLeft;
            // 
            // sezione1
            // 
            this.sezione1.BackColor = System.Drawing.Color.Transparent;
            this.sezione1.BorderColor = System.Drawing.Color.Black;
            this.sezione1.Borders = DevExpress.XtraPrinting.BorderSide.None;
            this.sezione1.BorderWidth = 1F;
            this.sezione1.CanGrow = false;
            this.sezione1.ExpressionBindings.AddRange(new DevExpress.XtraReports.UI.ExpressionBinding[] {
                                    new DevExpress.XtraReports.UI.ExpressionBinding("BeforePrint", "Text", "[Sezione]")});
            this.sezione1.Font = new System.Drawing.Font("Arial", 10F);
            this.sezione1.ForeColor = System.Drawing.Color.Black;
            this.sezione1.LocationFloat = new DevExpress.Utils.PointFloat(1.490976E+08F, 0F);
            this.sezione1.Name = "sezione1";
            this.sezione1.Padding = new DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100F);
            this.sezione1.SizeF = new System.Drawing.SizeF(345.0695F, 15.34722F);
            this.sezione1.TextAlignment = DevExpress.XtraPrinting.TextAlignment.TopLeft;
            // 
            // CodiceSperimMappa1
            // 
            this.CodiceSperimMappa1.BackColor = System.Drawing.Color.Transparent;
            this.CodiceSperimMappa1.BorderColor = System.Drawing.Color.Black;
            this.CodiceSperimMappa1.Borders = DevExpress.XtraPrinting.BorderSide.None;
            this.CodiceSperimMappa1.BorderWidth = 1F;
            this.CodiceSperimMappa1.CanGrow = false;
            this.CodiceSperimMappa1.ExpressionBindings.AddRange(new DevExpress.XtraReports.UI.ExpressionBinding[] {
                                    new DevExpress.XtraReports.UI.ExpressionBinding("BeforePrint", "Text", "[CodiceSperim_Mappa]")});
            this.CodiceSperimMappa1.Font = new System.Drawing.Font("Arial", 10F);
            this.CodiceSperimMappa1.ForeColor = System.Drawing.Color.Black;
            this.CodiceSperimMappa1.LocationFloat = new DevExpress.Utils.PointFloat(1.490972E+08F, 0F);
            this.CodiceSperimMappa1.Name = "CodiceSperimMappa1";
            this.CodiceSperimMappa1.Padding = new DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100F);
            this.CodiceSperimMappa1.SizeF = new System.Drawing.SizeF(333.8195F, 15.34722F);
            this.CodiceSperimMappa1.TextAlignment = DevExpress.XtraPrinting.TextAlignment.TopLeft;
            // 
            // CodiceSpecializMappa1
            // 
            this.CodiceSpecializMappa1.BackColor = System.Drawing.Color.Transparent;
            this.CodiceSpecializMappa1.BorderColor = System.Drawing.Color.Black;
            this.CodiceSpecializMappa1.Borders = DevExpress.XtraPrinting.BorderSide.None;
            this.CodiceSpecializMappa1.BorderWidth = 1F;
            this.CodiceSpecializMappa1.CanGrow = false;
            this.CodiceSpecializMappa1.ExpressionBindings.AddRange(new DevExpress.XtraReports.UI.ExpressionBinding[] {
                                    new DevExpress.XtraReports.UI.ExpressionBinding("BeforePrint", "Text", "[CodiceSpecializ_Mappa]")});
            this.CodiceSpecializMappa1.Font = new System.Drawing.Font("Arial", 10F);
            this.CodiceSpecializMappa1.ForeColor = System.Drawing.Color.Black;
            this.CodiceSpecializMappa1.LocationFloat = new DevExpress.Utils.PointFloat(1.490963E+08F, 0F);
            this.CodiceSpecializMappa1.Name = "CodiceSpecializMappa1";
            this.CodiceSpecializMappa1.Padding = new DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100F);
            this.CodiceSpecializMappa1.SizeF = new System.Drawing.SizeF(897.7778F, 15.34722F);
            this.CodiceSpecializMappa1.TextAlignment = DevExpress.XtraPrinting.TextAlignment.TopLeft;
            // 
            // CodMaterie1
            // 
            this.CodMaterie1.BackColor = System.Drawing.Color.Transparent;
            this.CodMaterie1.BorderColor = System.Drawing.Color.Black;
            this.CodMaterie1.Borders = DevExpress.XtraPrinting.BorderSide.None;
            this.CodMaterie1.BorderWidth = 1F;
            this.CodMaterie1.CanGrow = false;
            this.CodMaterie1.ExpressionBindings.AddRange(new DevExpress.XtraReports.UI.ExpressionBinding[] {
                                    new DevExpress.XtraReports.UI.ExpressionBinding("BeforePrint", "Text", "[Cod_Materie]")});
            this.CodMaterie1.Font = new System.Drawing.Font("Arial", 10F);
            this.CodMaterie1.ForeColor = System.Drawing.Color.Black;
            this.CodMaterie1.LocationFloat = new DevExpress.Utils.PointFloat(1.490954E+08F, 0F);
            this.CodMaterie1.Name = "CodMaterie1";
            this.CodMaterie1.Padding = new DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100F);
            this.CodMaterie1.SizeF = new System.Drawing.SizeF(897.7778F, 15.34722F);
            this.CodMaterie1.TextAlignment = DevExpress.XtraPrinting.TextAlignment.TopLeft;
            // 
            // Disciplina1
            // 
            this.Disciplina1.BackColor = System.Drawing.Color.Transparent;
            this.Disciplina1.BorderColor = System.Drawing.Color.Black;
            this.Disciplina1.Borders = DevExpress.XtraPrinting.BorderSide.None;
            this.Disciplina1.BorderWidth = 1F;
            this.Disciplina1.CanGrow = false;
            this.Disciplina1.ExpressionBindings.AddRange(new DevExpress.XtraReports.UI.ExpressionBinding[] {
                                    new DevExpress.XtraReports.UI.ExpressionBinding("BeforePrint", "Text", "[Disciplina]")});
            this.Disciplina1.Font = new System.Drawing.Font("Arial", 10F);
            this.Disciplina1.ForeColor = System.Drawing.Color.Black;
            this.Disciplina1.LocationFloat = new DevExpress.Utils.PointFloat(1.490945E+08F, 0F);
            this.Disciplina1.Name = "Disciplina1";
            this.Disciplina1.Padding = new DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100F);
            this.Disciplina1.SizeF = new System.Drawing.SizeF(897.7778F, 15.34722F);
            this.Disciplina1.TextAlignment = DevExpress.XtraPrinting.TextAlignment.TopLeft;
            // 
            // Idutente1
            // 
            this.Idutente1.BackColor = System.Drawing.Color.Transparent;
            this.Idutente1.BorderColor = System.Drawing.Color.Black;
            this.Idutente1.Borders = DevExpress.XtraPrinting.BorderSide.None;
            this.Idutente1.BorderWidth = 1F;
            this.Idutente1.CanGrow = false;
            this.Idutente1.ExpressionBindings.AddRange(new DevExpress.XtraReports.UI.ExpressionBinding[] {
                                    new DevExpress.XtraReports.UI.ExpressionBinding("BeforePrint", "Text", "[Idutente]")});
            this.Idutente1.Font = new System.Drawing.Font("Arial", 10F);
            this.Idutente1.ForeColor = System.Drawing.Color.Black;
            this.Idutente1.LocationFloat = new DevExpress.Utils.PointFloat(1.490936E+08F, 0F);
            this.Idutente1.Name = "Idutente1";
            this.Idutente1.Padding = new DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100F);
            this.Idutente1.SizeF = new System.Drawing.SizeF(897.7778F, 15.34722F);
            this.Idutente1.TextAlignment = DevExpress.XtraPrinting.TextAlignment.TopLeft;
            // 
            // Utente1
            // 
            this.Utente1.BackColor = System.Drawing.Color.Transparent;
            this.Utente1.BorderColor = System.Drawing.Color.Black;
            this.Utente1.Borders = DevExpress.XtraPrinting.BorderSide.None;
            this.Utente1.BorderWidth = 1F;
            this.Utente1.CanGrow = false;
            this.Utente1.ExpressionBindings.AddRange(new DevExpress.XtraReports.UI.ExpressionBinding[] {
                                    new DevExpress.XtraReports.UI.ExpressionBinding("BeforePrint", "Text", "[Utente]")});
            this.Utente1.Font = new System.Drawing.Font("Arial", 10F);
            this.Utente1.ForeColor = System.Drawing.Color.Black;
            this.Utente1.LocationFloat = new DevExpress.Utils.PointFloat(1.490927E+08F, 0F);
            this.Utente1.Name = "Utente1";
            this.Utente1.Padding = new DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100F);
            this.Utente1.SizeF = new System.Drawing.SizeF(897.7778F, 15.34722F);
            this.Utente1.TextAlignment = DevExpress.XtraPrinting.TextAlignment.TopLeft;
            // 
            // DataIns1
            // 
            this.DataIns1.BackColor = System.Drawing.Color.Transparent;
            this.DataIns1.BorderColor = System.Drawing.Color.Black;
            this.DataIns1.Borders = DevExpress.XtraPrinting.BorderSide.None;
            this.DataIns1.BorderWidth = 1F;
            this.DataIns1.CanGrow = false;
            this.DataIns1.ExpressionBindings.AddRange(new DevExpress.XtraReports.UI.ExpressionBinding[] {
                                    new DevExpress.XtraReports.UI.ExpressionBinding("BeforePrint", "Text", "[DataIns]")});
            this.DataIns1.Font = new System.Drawing.Font("Arial", 10F);
            this.DataIns1.ForeColor = System.Drawing.Color.Black;
            this.DataIns1.LocationFloat = new DevExpress.Utils.PointFloat(1.490918E+08F, 0F);
            this.DataIns1.Name = "DataIns1";
            this.DataIns1.Padding = new DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100F);
            this.DataIns1.SizeF = new System.Drawing.SizeF(897.7778F, 15.34722F);
            this.DataIns1.TextAlignment = DevExpress.XtraPrinting.TextAlignment.TopLeft;
            // 
            // DataMod1
            // 
            this.DataMod1.BackColor = System.Drawing.Color.Transparent;
            this.DataMod1.BorderColor = System.Drawing.Color.Black;
            this.DataMod1.Borders = DevExpress.XtraPrinting.BorderSide.None;
            this.DataMod1.BorderWidth = 1F;
            this.DataMod1.CanGrow = false;
            this.DataMod1.ExpressionBindings.AddRange(new DevExpress.XtraReports.UI.ExpressionBinding[] {
                                    new DevExpress.XtraReports.UI.ExpressionBinding("BeforePrint", "Text", "[DataMod]")});
            this.DataMod1.Font = new System.Drawing.Font("Arial", 10F);
            this.DataMod1.ForeColor = System.Drawing.Color.Black;
            this.DataMod1.LocationFloat = new DevExpress.Utils.PointFloat(1.490909E+08F, 0F);
            this.DataMod1.Name = "DataMod1";
            this.DataMod1.Padding = new DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100F);
            this.DataMod1.SizeF = new System.Drawing.SizeF(897.7778F, 15.34722F);
            this.DataMod1.TextAlignment = DevExpress.XtraPrinting.TextAlignment.TopLeft;
            // 
            // OraPomeriggioInizio1
            // 
            this.OraPomeriggioInizio1.BackColor = System.Drawing.Color.Transparent;
            this.OraPomeriggioInizio1.BorderColor = System.Drawing.Color.Black;
            this.OraPomeriggioInizio1.Borders = DevExpress.XtraPrinting.BorderSide.None;
            this.OraPomeriggioInizio1.BorderWidth = 1F;
            this.OraPomeriggioInizio1.CanGrow = false;
            this.OraPomeriggioInizio1.ExpressionBindings.AddRange(new DevExpress.XtraReports.UI.ExpressionBinding[] {
                                    new DevExpress.XtraReports.UI.ExpressionBinding("BeforePrint", "Text", "[OraPomeriggioInizio]")});
            this.OraPomeriggioInizio1.Font = new System.Drawing.Font("Arial", 10F);
            this.OraPomeriggioInizio1.ForeColor = System.Drawing.Color.Black;
            this.OraPomeriggioInizio1.LocationFloat = new DevExpress.Utils.PointFloat(1.491267E+08F, 0F);
            this.OraPomeriggioInizio1.Name = "OraPomeriggioInizio1";
            this.OraPomeriggioInizio1.Padding = new DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100F);
            this.OraPomeriggioInizio1.SizeF = new System.Drawing.SizeF(897.7778F, 15.34722F);
            this.OraPomeriggioInizio1.TextAlignment = DevExpress.XtraPrinting.TextAlignment.TopLeft;
            // 
            // OraPomeriggioFine1
            // 
            this.OraPomeriggioFine1.BackColor = System.Drawing.Color.Transparent;
            this.OraPomeriggioFine1.BorderColor = System.Drawing.Color.Black;
            this.OraPomeriggioFine1.Borders = DevExpress.XtraPrinting.BorderSide.None;
            this.OraPomeriggioFine1.BorderWidth = 1F;
            this.OraPomeriggioFine1.CanGrow = false;
            this.OraPomeriggioFine1.ExpressionBindings.AddRange(new DevExpress.XtraReports.UI.ExpressionBinding[] {
                                    new DevExpress.XtraReports.UI.ExpressionBinding("BeforePrint", "Text", "[OraPomeriggioFine]")});
            this.OraPomeriggioFine1.Font = new System.Drawing.Font("Arial", 10F);
            this.OraPomeriggioFine1.ForeColor = System.Drawing.Color.Black;
            this.OraPomeriggioFine1.LocationFloat = new DevExpress.Utils.PointFloat(1.491276E+08F, 0F);
            this.OraPomeriggioFine1.Name = "OraPomeriggioFine1";
            this.OraPomeriggioFine1.Padding = new DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100F);
            this.OraPomeriggioFine1.SizeF = new System.Drawing.SizeF(897.7778F, 15.34722F);
            this.OraPomeriggioFine1.TextAlignment = DevExpress.XtraPrinting.TextAlignment.TopLeft;
            // 
            // OraPomeriggioIntInizio1
            // 
            this.OraPomeriggioIntInizio1.BackColor = System.Drawing.Color.Transparent;
            this.OraPomeriggioIntInizio1.BorderColor = System.Drawing.Color.Black;
            this.OraPomeriggioIntInizio1.Borders = DevExpress.XtraPrinting.BorderSide.None;
            this.OraPomeriggioIntInizio1.BorderWidth = 1F;
            this.OraPomeriggioIntInizio1.CanGrow = false;
            this.OraPomeriggioIntInizio1.ExpressionBindings.AddRange(new DevExpress.XtraReports.UI.ExpressionBinding[] {
                                    new DevExpress.XtraReports.UI.ExpressionBinding("BeforePrint", "Text", "[OraPomeriggioIntInizio]")});
            this.OraPomeriggioIntInizio1.Font = new System.Drawing.Font("Arial", 10F);
            this.OraPomeriggioIntInizio1.ForeColor = System.Drawing.Color.Black;
            this.OraPomeriggioIntInizio1.LocationFloat = new DevExpress.Utils.PointFloat(1.491285E+08F, 0F);
            this.OraPomeriggioIntInizio1.Name = "OraPomeriggioIntInizio1";
            this.OraPomeriggioIntInizio1.Padding = new DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100F);
            this.OraPomeriggioIntInizio1.SizeF = new System.Drawing.SizeF(897.7778F, 15.34722F);
            this.OraPomeriggioIntInizio1.TextAlignment = DevExpress.XtraPrinting.TextAlignment.TopLeft;
            // 
            // OraPomeriggioIntFine1
            // 
            this.OraPomeriggioIntFine1.BackColor = System.Drawing.Color.Transparent;
            this.OraPomeriggioIntFine1.BorderColor = System.Drawing.Color.Black;
            this.OraPomeriggioIntFine1.Borders = DevExpress.XtraPrinting.BorderSide.None;
            this.OraPomeriggioIntFine1.BorderWidth = 1F;
            this.OraPomeriggioIntFine1.CanGrow = false;
            this.OraPomeriggioIntFine1.ExpressionBindings.AddRange(new DevExpress.XtraReports.UI.ExpressionBinding[] {
                                    new DevExpress.XtraReports.UI.ExpressionBinding("BeforePrint", "Text", "[OraPomeriggioIntFine]")});
            this.OraPomeriggioIntFine1.Font = new System.Drawing.Font("Arial", 10F);
            this.OraPomeriggioIntFine1.ForeColor = System.Drawing.Color.Black;
            this.OraPomeriggioIntFine1.LocationFloat = new DevExpress.Utils.PointFloat(1.491294E+08F, 0F);
            this.OraPomeriggioIntFine1.Name = "OraPomeriggioIntFine1";
            this.OraPomeriggioIntFine1.Padding = new DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100F);
            this.OraPomeriggioIntFine1.SizeF = new System.Drawing.SizeF(897.7778F, 15.34722F);
            this.OraPomeriggioIntFine1.TextAlignment = DevExpress.XtraPrinting.TextAlignment.TopLeft;
            // 
            // codForteSistema1
            // 
            this.codForteSistema1.BackColor = System.Drawing.Color.Transparent;
            this.codForteSistema1.BorderColor = System.Drawing.Color.Black;
            this.codForteSistema1.Borders = DevExpress.XtraPrinting.BorderSide.None;
            this.codForteSistema1.BorderWidth = 1F;
            this.codForteSistema1.CanGrow = false;
            this.codForteSistema1.ExpressionBindings.AddRange(new DevExpress.XtraReports.UI.ExpressionBinding[] {
                                    new DevExpress.XtraReports.UI.ExpressionBinding("BeforePrint", "Text", "[codForteSistema]")});
            this.codForteSistema1.Font = new System.Drawing.Font("Arial", 10F);
            this.codForteSistema1.ForeColor = System.Drawing.Color.Black;
            this.codForteSistema1.LocationFloat = new DevExpress.Utils.PointFloat(1.491231E+08F, 0F);
            this.codForteSistema1.Name = "codForteSistema1";
            this.codForteSistema1.Padding = new DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100F);
            this.codForteSistema1.SizeF = new System.Drawing.SizeF(897.7778F, 15.34722F);
            this.codForteSistema1.TextAlignment = DevExpress.XtraPrinting.TextAlignment.TopLeft;
            // 
            // DescTipoIstituto1
            // 
            this.DescTipoIstituto1.BackColor = System.Drawing.Color.Transparent;
            this.DescTipoIstituto1.BorderColor = System.Drawing.Color.Black;
            this.DescTipoIstituto1.Borders = DevExpress.XtraPrinting.BorderSide.None;
            this.DescTipoIstituto1.BorderWidth = 1F;
            this.DescTipoIstituto1.CanGrow = false;
            this.DescTipoIstituto1.ExpressionBindings.AddRange(new DevExpress.XtraReports.UI.ExpressionBinding[] {
                                    new DevExpress.XtraReports.UI.ExpressionBinding("BeforePrint", "Text", "[DescTipoIstituto]")});
            this.DescTipoIstituto1.Font = new System.Drawing.Font("Arial", 10F);
            this.DescTipoIstituto1.ForeColor = System.Drawing.Color.Black;
            this.DescTipoIstituto1.LocationFloat = new DevExpress.Utils.PointFloat(1.49124E+08F, 0F);
            this.DescTipoIstituto1.Name = "DescTipoIstituto1";
            this.DescTipoIstituto1.Padding = new DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100F);
            this.DescTipoIstituto1.SizeF = new System.Drawing.SizeF(897.7778F, 15.34722F);
            this.DescTipoIstituto1.TextAlignment = DevExpress.XtraPrinting.TextAlignment.TopLeft;
            // 
            // DescCaratteristica1
            // 
            this.DescCaratteristica1.BackColor = System.Drawing.Color.Transparent;
            this.DescCaratteristica1.BorderColor = System.Drawing.Color.Black;
            this.DescCaratteristica1.Borders = DevExpress.XtraPrinting.BorderSide.None;
            this.DescCaratteristica1.BorderWidth = 1F;
            this.DescCaratteristica1.CanGrow = false;
            this.DescCaratteristica1.ExpressionBindings.AddRange(new DevExpress.XtraReports.UI.ExpressionBinding[] {
                                    new DevExpress.XtraReports.UI.ExpressionBinding("BeforePrint", "Text", "[DescCaratteristica]")});
            this.DescCaratteristica1.Font = new System.Drawing.Font("Arial", 10F);
            this.DescCaratteristica1.ForeColor = System.Drawing.Color.Black;
            this.DescCaratteristica1.LocationFloat = new DevExpress.Utils.PointFloat(1.491249E+08F, 0F);
            this.DescCaratteristica1.Name = "DescCaratteristica1";
            this.DescCaratteristica1.Padding = new DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100F);
            this.DescCaratteristica1.SizeF = new System.Drawing.SizeF(897.7778F, 15.34722F);
            this.DescCaratteristica1.TextAlignment = DevExpress.XtraPrinting.TextAlignment.TopLeft;
            // 
            // CodIstitutoRif1
            // 
            this.CodIstitutoRif1.BackColor = System.Drawing.Color.Transparent;
            this.CodIstitutoRif1.BorderColor = System.Drawing.Color.Black;
            this.CodIstitutoRif1.Borders = DevExpress.XtraPrinting.BorderSide.None;
            this.CodIstitutoRif1.BorderWidth = 1F;
            this.CodIstitutoRif1.CanGrow = false;
            this.CodIstitutoRif1.ExpressionBindings.AddRange(new DevExpress.XtraReports.UI.ExpressionBinding[] {
                                    new DevExpress.XtraReports.UI.ExpressionBinding("BeforePrint", "Text", "[CodIstitutoRif]")});
            this.CodIstitutoRif1.Font = new System.Drawing.Font("Arial", 10F);
            this.CodIstitutoRif1.ForeColor = System.Drawing.Color.Black;
            this.CodIstitutoRif1.LocationFloat = new DevExpress.Utils.PointFloat(1.491258E+08F, 0F);
            this.CodIstitutoRif1.Name = "CodIstitutoRif1";
            this.CodIstitutoRif1.Padding = new DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100F);
            this.CodIstitutoRif1.SizeF = new System.Drawing.SizeF(897.7778F, 15.34722F);
            this.CodIstitutoRif1.TextAlignment = DevExpress.XtraPrinting.TextAlignment.TopLeft;
            // 
            // Text42
            // 
            this.Text42.BackColor = System.Drawing.Color.Transparent;
            this.Text42.BorderColor = System.Drawing.Color.Black;
            this.Text42.Borders = DevExpress.XtraPrinting.BorderSide.None;
            this.Text42.BorderWidth = 1F;
            this.Text42.CanGrow = false;
            this.Text42.Font = new System.Drawing.Font("Arial", 8F, System.Drawing.FontStyle.Bold);
            this.Text42.ForeColor = System.Drawing.Color.Black;
            this.Text42.LocationFloat = new DevExpress.Utils.PointFloat(16.66667F, 0F);
            this.Text42.Name = "Text42";
            this.Text42.Padding = new DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100F);
            this.Text42.SizeF = new System.Drawing.SizeF(6.319445F, 15.34722F);
            this.Text42.Text = "{Docenti.Classe_1}";
            this.Text42.TextAlignment = DevExpress.XtraPrinting.TextAlignment.TopLeft;
            this.Text42.Visible = false;
            // 
            // Text44
            // 
            this.Text44.BackColor = System.Drawing.Color.Transparent;
            this.Text44.BorderColor = System.Drawing.Color.Black;
            this.Text44.Borders = DevExpress.XtraPrinting.BorderSide.None;
            this.Text44.BorderWidth = 1F;
            this.Text44.CanGrow = false;
            this.Text44.Font = new System.Drawing.Font("Arial", 8F, System.Drawing.FontStyle.Bold);
            this.Text44.ForeColor = System.Drawing.Color.Black;
            this.Text44.LocationFloat = new DevExpress.Utils.PointFloat(150F, 0F);
            this.Text44.Name = "Text44";
            this.Text44.Padding = new DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100F);
            this.Text44.SizeF = new System.Drawing.SizeF(6.319445F, 15.34722F);
            this.Text44.Text = "{Docenti.Classe_2}";
            this.Text44.TextAlignment = DevExpress.XtraPrinting.TextAlignment.TopLeft;
            this.Text44.Visible = false;
            // 
            // Apice11
            // 
            this.Apice11.BackColor = System.Drawing.Color.Transparent;
            this.Apice11.BorderColor = System.Drawing.Color.Black;
            this.Apice11.Borders = DevExpress.XtraPrinting.BorderSide.None;
            this.Apice11.BorderWidth = 1F;
            this.Apice11.CanGrow = false;
            this.Apice11.ExpressionBindings.AddRange(new DevExpress.XtraReports.UI.ExpressionBinding[] {
                                    new DevExpress.XtraReports.UI.ExpressionBinding("BeforePrint", "Text", "[Apice_1]")});
            this.Apice11.Font = new System.Drawing.Font("Cambria", 5F, System.Drawing.FontStyle.Bold);
            this.Apice11.ForeColor = System.Drawing.Color.Black;
            this.Apice11.LocationFloat = new DevExpress.Utils.PointFloat(25F, 0F);
            this.Apice11.Name = "Apice11";
            this.Apice11.Padding = new DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100F);
            this.Apice11.SizeF = new System.Drawing.SizeF(13.19444F, 15.34722F);
            this.Apice11.TextAlignment = DevExpress.XtraPrinting.TextAlignment.TopLeft;
            this.Apice11.Visible = false;
            // 
            // Apice21
            // 
            this.Apice21.BackColor = System.Drawing.Color.Transparent;
            this.Apice21.BorderColor = System.Drawing.Color.Black;
            this.Apice21.Borders = DevExpress.XtraPrinting.BorderSide.None;
            this.Apice21.BorderWidth = 1F;
            this.Apice21.CanGrow = false;
            this.Apice21.ExpressionBindings.AddRange(new DevExpress.XtraReports.UI.ExpressionBinding[] {
                                    new DevExpress.XtraReports.UI.ExpressionBinding("BeforePrint", "Text", "[Apice_2]")});
            this.Apice21.Font = new System.Drawing.Font("Cambria", 5F, System.Drawing.FontStyle.Bold);
            this.Apice21.ForeColor = System.Drawing.Color.Black;
            this.Apice21.LocationFloat = new DevExpress.Utils.PointFloat(158.3333F, 0F);
            this.Apice21.Name = "Apice21";
            this.Apice21.Padding = new DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100F);
            this.Apice21.SizeF = new System.Drawing.SizeF(13.19444F, 15.34722F);
            this.Apice21.TextAlignment = DevExpress.XtraPrinting.TextAlignment.TopLeft;
            this.Apice21.Visible = false;
            // 
            // Text45
            // 
            this.Text45.BackColor = System.Drawing.Color.Transparent;
            this.Text45.BorderColor = System.Drawing.Color.Black;
            this.Text45.Borders = DevExpress.XtraPrinting.BorderSide.None;
            this.Text45.BorderWidth = 1F;
            this.Text45.CanGrow = false;
            this.Text45.Font = new System.Drawing.Font("Arial", 8F, System.Drawing.FontStyle.Bold);
            this.Text45.ForeColor = System.Drawing.Color.Black;
            this.Text45.LocationFloat = new DevExpress.Utils.PointFloat(283.3333F, 0F);
            this.Text45.Name = "Text45";
            this.Text45.Padding = new DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100F);
            this.Text45.SizeF = new System.Drawing.SizeF(6.319445F, 12.77778F);
            this.Text45.Text = "{Docenti.Classe_3}";
            this.Text45.TextAlignment = DevExpress.XtraPrinting.TextAlignment.TopLeft;
            this.Text45.Visible = false;
            // 
            // Apice31
            // 
            this.Apice31.BackColor = System.Drawing.Color.Transparent;
            this.Apice31.BorderColor = System.Drawing.Color.Black;
            this.Apice31.Borders = DevExpress.XtraPrinting.BorderSide.None;
            this.Apice31.BorderWidth = 1F;
            this.Apice31.CanGrow = false;
            this.Apice31.ExpressionBindings.AddRange(new DevExpress.XtraReports.UI.ExpressionBinding[] {
                                    new DevExpress.XtraReports.UI.ExpressionBinding("BeforePrint", "Text", "[Apice_3]")});
            this.Apice31.Font = new System.Drawing.Font("Cambria", 5F, System.Drawing.FontStyle.Bold);
            this.Apice31.ForeColor = System.Drawing.Color.Black;
            this.Apice31.LocationFloat = new DevExpress.Utils.PointFloat(291.6667F, 0F);
            this.Apice31.Name = "Apice31";
            this.Apice31.Padding = new DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100F);
            this.Apice31.SizeF = new System.Drawing.SizeF(13.19444F, 15.34722F);
            this.Apice31.TextAlignment = DevExpress.XtraPrinting.TextAlignment.TopLeft;
            this.Apice31.Visible = false;
            // 
            // GroupHeaderArea2
            // 
            this.GroupHeaderArea2.Controls.AddRange(new DevExpress.XtraReports.UI.XRControl[] {
                                    Text127, Text128, Text130, Text131, Text64, Subreport1});
            this.GroupHeaderArea2.GroupFields.AddRange(new DevExpress.XtraReports.UI.GroupField[] {
                                    new DevExpress.XtraReports.UI.GroupField("CodSede", DevExpress.XtraReports.UI.XRColumnSortOrder.Ascending)});
            this.GroupHeaderArea2.HeightF = 200F;
            this.GroupHeaderArea2.KeepTogether = true;
            this.GroupHeaderArea2.Level = 2;
            this.GroupHeaderArea2.Name = "GroupHeaderArea2";
            this.GroupHeaderArea2.Padding = new DevExpress.XtraPrinting.PaddingInfo(0, 0, 0, 0, 100F);
            this.GroupHeaderArea2.TextAlignment = DevExpress.XtraPrinting.TextAlignment.TopLeft;
            // 
            // GroupHeaderArea3
            // 
            this.GroupHeaderArea3.Controls.AddRange(new DevExpress.XtraReports.UI.XRControl[] {
                                    Text62});
            this.GroupHeaderArea3.GroupFields.AddRange(new DevExpress.XtraReports.UI.GroupField[] {
                                    new DevExpress.XtraReports.UI.GroupField("Sort", DevExpress.XtraReports.UI.XRColumnSortOrder.Descending)});
            this.GroupHeaderArea3.HeightF = 23F;
            this.GroupHeaderArea3.KeepTogether = true;
            this.GroupHeaderArea3.Level = 1;
            this.GroupHeaderArea3.Name = "GroupHeaderArea3";
            this.GroupHeaderArea3.Padding = new DevExpress.XtraPrinting.PaddingInfo(0, 0, 0, 0, 100F);
            this.GroupHeaderArea3.TextAlignment = DevExpress.XtraPrinting.TextAlignment.TopLeft;
            // 
            // Text62
            // 
            this.Text62.BackColor = System.Drawing.Color.Transparent;
            this.Text62.BorderColor = System.Drawing.Color.Black;
            this.Text62.Borders = DevExpress.XtraPrinting.BorderSide.None;
            this.Text62.BorderWidth = 1F;
            this.Text62.CanGrow = false;
            this.Text62.Font = new System.Drawing.Font("Arial", 10F, System.Drawing.FontStyle.Bold);
            this.Text62.ForeColor = System.Drawing.Color.Black;
            this.Text62.LocationFloat = new DevExpress.Utils.PointFloat(16.66667F, 0F);
            this.Text62.Name = "Text62";
            this.Text62.Padding = new DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100F);
            this.Text62.SizeF = new System.Drawing.SizeF(782.5F, 15.34722F);
            this.Text62.Text = "{Docenti.Materia}";
            this.Text62.TextAlignment = DevExpress.XtraPrinting.TextAlignment.TopCenter;
            // 
            // GroupHeaderArea1
            // 
            this.GroupHeaderArea1.Controls.AddRange(new DevExpress.XtraReports.UI.XRControl[] {
                                    TextDenominazione});
            this.GroupHeaderArea1.GroupFields.AddRange(new DevExpress.XtraReports.UI.GroupField[] {
                                    new DevExpress.XtraReports.UI.GroupField("Codice_Docenti", DevExpress.XtraReports.UI.XRColumnSortOrder.Ascending)});
            this.GroupHeaderArea1.HeightF = 23F;
            this.GroupHeaderArea1.KeepTogether = true;
            this.GroupHeaderArea1.Level = 0;
            this.GroupHeaderArea1.Name = "GroupHeaderArea1";
            this.GroupHeaderArea1.Padding = new DevExpress.XtraPrinting.PaddingInfo(0, 0, 0, 0, 100F);
            this.GroupHeaderArea1.TextAlignment = DevExpress.XtraPrinting.TextAlignment.TopLeft;
            // 
            // TextDenominazione
            // 
            this.TextDenominazione.BackColor = System.Drawing.Color.Transparent;
            this.TextDenominazione.BorderColor = System.Drawing.Color.Black;
            this.TextDenominazione.Borders = DevExpress.XtraPrinting.BorderSide.None;
            this.TextDenominazione.BorderWidth = 1F;
            this.TextDenominazione.CanGrow = false;
            this.TextDenominazione.Font = new System.Drawing.Font("Arial", 9F, System.Drawing.FontStyle.Bold);
            this.TextDenominazione.ForeColor = System.Drawing.Color.Black;
            this.TextDenominazione.LocationFloat = new DevExpress.Utils.PointFloat(16.66667F, 0F);
            this.TextDenominazione.Name = "TextDenominazione";
            this.TextDenominazione.Padding = new DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100F);
            this.TextDenominazione.SizeF = new System.Drawing.SizeF(781.6667F, 15.27778F);
            this.TextDenominazione.Text = "{Docenti.Denominazione}";
            this.TextDenominazione.TextAlignment = DevExpress.XtraPrinting.TextAlignment.TopLeft;
            // 
            // GroupFooterArea1
            // 
            this.GroupFooterArea1.Controls.AddRange(new DevExpress.XtraReports.UI.XRControl[] {
                                    Text65, Line1});
            this.GroupFooterArea1.HeightF = 56.33333F;
            this.GroupFooterArea1.KeepTogether = true;
            this.GroupFooterArea1.Name = "GroupFooterArea1";
            this.GroupFooterArea1.Padding = new DevExpress.XtraPrinting.PaddingInfo(0, 0, 0, 0, 100F);
            this.GroupFooterArea1.TextAlignment = DevExpress.XtraPrinting.TextAlignment.TopLeft;
            // 
            // GroupFooterArea3
            // 
            this.GroupFooterArea3.HeightF = 16F;
            this.GroupFooterArea3.Level = 1;
            this.GroupFooterArea3.Name = "GroupFooterArea3";
            this.GroupFooterArea3.Padding = new DevExpress.XtraPrinting.PaddingInfo(0, 0, 0, 0, 100F);
            this.GroupFooterArea3.TextAlignment = DevExpress.XtraPrinting.TextAlignment.TopLeft;
            this.GroupFooterArea3.Visible = false;
            // 
            // GroupFooterArea2
            // 
            this.GroupFooterArea2.HeightF = 8F;
            this.GroupFooterArea2.KeepTogether = true;
            this.GroupFooterArea2.Level = 2;
            this.GroupFooterArea2.Name = "GroupFooterArea2";
            this.GroupFooterArea2.Padding = new DevExpress.XtraPrinting.PaddingInfo(0, 0, 0, 0, 100F);
            this.GroupFooterArea2.TextAlignment = DevExpress.XtraPrinting.TextAlignment.TopLeft;
            // 
            // Area1
            // 
            this.Area1.Expanded = false;
            this.Area1.HeightF = 0F;
            this.Area1.KeepTogether = true;
            this.Area1.Name = "Area1";
            this.Area1.Padding = new DevExpress.XtraPrinting.PaddingInfo(0, 0, 0, 0, 100F);
            this.Area1.TextAlignment = DevExpress.XtraPrinting.TextAlignment.TopLeft;
            // 
            // Area2
            // 
            this.Area2.Controls.AddRange(new DevExpress.XtraReports.UI.XRControl[] {
                                    Text2, Text3, Text5, Text6, Text7, Text8, Text9, Text10, Text11, Text12, Text13, 
                                    Text14, Text15, Text16, Text17, Text18, Text19, Text20, Text21, Text22, Text23, Text24, 
                                    Text25, Text26, Text28, Text29, Text30, Text31, Text32, Text33, Text34, Text35, Text36, 
                                    Text37, Text38, Text39, Text40, Text41, Text111, Text112, Text113, Text114, 
                                    Text115, Text116, Text117, Text118, Datadistampa1, Picture1, Text125, Text56});
            this.Area2.HeightF = 102F;
            this.Area2.Name = "Area2";
            this.Area2.Padding = new DevExpress.XtraPrinting.PaddingInfo(0, 0, 0, 0, 100F);
            this.Area2.TextAlignment = DevExpress.XtraPrinting.TextAlignment.TopLeft;
            // 
            // Text2
            // 
            this.Text2.BackColor = System.Drawing.Color.Transparent;
            this.Text2.BorderColor = System.Drawing.Color.Black;
            this.Text2.Borders = DevExpress.XtraPrinting.BorderSide.None;
            this.Text2.BorderWidth = 1F;
            this.Text2.CanGrow = false;
            this.Text2.Font = new System.Drawing.Font("Arial", 10F, System.Drawing.FontStyle.Underline);
            this.Text2.ForeColor = System.Drawing.Color.Black;
            this.Text2.LocationFloat = new DevExpress.Utils.PointFloat(1.491213E+08F, 15.34722F);
            this.Text2.Name = "Text2";
            this.Text2.Padding = new DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100F);
            this.Text2.SizeF = new System.Drawing.SizeF(897.7778F, 15.34722F);
            this.Text2.Text = "CodSede_Scuole";
            this.Text2.TextAlignment = DevExpress.XtraPrinting.TextAlignment.TopLeft;
            // 
            // Text3
            // 
            this.Text3.BackColor = System.Drawing.Color.Transparent;
            this.Text3.BorderColor = System.Drawing.Color.Black;
            this.Text3.Borders = DevExpress.XtraPrinting.BorderSide.None;
            this.Text3.BorderWidth = 1F;
            this.Text3.CanGrow = false;
            this.Text3.Font = new System.Drawing.Font("Arial", 10F, System.Drawing.FontStyle.Underline);
            this.Text3.ForeColor = System.Drawing.Color.Black;
            this.Text3.LocationFloat = new DevExpress.Utils.PointFloat(1.491204E+08F, 15.34722F);
            this.Text3.Name = "Text3";
            this.Text3.Padding = new DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100F);
            this.Text3.SizeF = new System.Drawing.SizeF(897.7778F, 15.34722F);
            this.Text3.Text = "CodiceGruppoMaterie";
            this.Text3.TextAlignment = DevExpress.XtraPrinting.TextAlignment.TopLeft;
            // 
            // Text5
            // 
            this.Text5.BackColor = System.Drawing.Color.Transparent;
            this.Text5.BorderColor = System.Drawing.Color.Black;
            this.Text5.Borders = DevExpress.XtraPrinting.BorderSide.None;
            this.Text5.BorderWidth = 1F;
            this.Text5.CanGrow = false;
            this.Text5.Font = new System.Drawing.Font("Arial", 10F, System.Drawing.FontStyle.Underline);
            this.Text5.ForeColor = System.Drawing.Color.Black;
            this.Text5.LocationFloat = new DevExpress.Utils.PointFloat(1.491186E+08F, 15.34722F);
            this.Text5.Name = "Text5";
            this.Text5.Padding = new DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100F);
            this.Text5.SizeF = new System.Drawing.SizeF(897.7778F, 15.34722F);
            this.Text5.Text = "Titolo";
            this.Text5.TextAlignment = DevExpress.XtraPrinting.TextAlignment.TopLeft;
            // 
            // Text6
            // 
            this.Text6.BackColor = System.Drawing.Color.Transparent;
            this.Text6.BorderColor = System.Drawing.Color.Black;
            this.Text6.Borders = DevExpress.XtraPrinting.BorderSide.None;
            this.Text6.BorderWidth = 1F;
            this.Text6.CanGrow = false;
            this.Text6.Font = new System.Drawing.Font("Arial", 10F, System.Drawing.FontStyle.Underline);
            this.Text6.ForeColor = System.Drawing.Color.Black;
            this.Text6.LocationFloat = new DevExpress.Utils.PointFloat(1.491181E+08F, 15.34722F);
            this.Text6.Name = "Text6";
            this.Text6.Padding = new DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100F);
            this.Text6.SizeF = new System.Drawing.SizeF(403.125F, 15.34722F);
            this.Text6.Text = "Nome";
            this.Text6.TextAlignment = DevExpress.XtraPrinting.TextAlignment.TopLeft;
            // 
            // Text7
            // 
            this.Text7.BackColor = System.Drawing.Color.Transparent;
            this.Text7.BorderColor = System.Drawing.Color.Black;
            this.Text7.Borders = DevExpress.XtraPrinting.BorderSide.None;
            this.Text7.BorderWidth = 1F;
            this.Text7.CanGrow = false;
            this.Text7.Font = new System.Drawing.Font("Arial", 10F, System.Drawing.FontStyle.Underline);
            this.Text7.ForeColor = System.Drawing.Color.Black;
            this.Text7.LocationFloat = new DevExpress.Utils.PointFloat(1.491177E+08F, 15.34722F);
            this.Text7.Name = "Text7";
            this.Text7.Padding = new DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100F);
            this.Text7.SizeF = new System.Drawing.SizeF(438.75F, 15.34722F);
            this.Text7.Text = "Cognome";
            this.Text7.TextAlignment = DevExpress.XtraPrinting.TextAlignment.TopLeft;
            // 
            // Text8
            // 
            this.Text8.BackColor = System.Drawing.Color.Transparent;
            this.Text8.BorderColor = System.Drawing.Color.Black;
            this.Text8.Borders = DevExpress.XtraPrinting.BorderSide.None;
            this.Text8.BorderWidth = 1F;
            this.Text8.CanGrow = false;
            this.Text8.Font = new System.Drawing.Font("Arial", 10F, System.Drawing.FontStyle.Underline);
            this.Text8.ForeColor = System.Drawing.Color.Black;
            this.Text8.LocationFloat = new DevExpress.Utils.PointFloat(1.491168E+08F, 15.34722F);
            this.Text8.Name = "Text8";
            this.Text8.Padding = new DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100F);
            this.Text8.SizeF = new System.Drawing.SizeF(897.7778F, 15.34722F);
            this.Text8.Text = "Denominazione";
            this.Text8.TextAlignment = DevExpress.XtraPrinting.TextAlignment.TopLeft;
            // 
            // Text9
            // 
            this.Text9.BackColor = System.Drawing.Color.Transparent;
            this.Text9.BorderColor = System.Drawing.Color.Black;
            this.Text9.Borders = DevExpress.XtraPrinting.BorderSide.None;
            this.Text9.BorderWidth = 1F;
            this.Text9.CanGrow = false;
            this.Text9.Font = new System.Drawing.Font("Arial", 10F, System.Drawing.FontStyle.Underline);
            this.Text9.ForeColor = System.Drawing.Color.Black;
            this.Text9.LocationFloat = new DevExpress.Utils.PointFloat(1.491159E+08F, 15.34722F);
            this.Text9.Name = "Text9";
            this.Text9.Padding = new DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100F);
            this.Text9.SizeF = new System.Drawing.SizeF(897.7778F, 15.34722F);
            this.Text9.Text = "Sesso";
            this.Text9.TextAlignment = DevExpress.XtraPrinting.TextAlignment.TopLeft;
            // 
            // Text10
            // 
            this.Text10.BackColor = System.Drawing.Color.Transparent;
            this.Text10.BorderColor = System.Drawing.Color.Black;
            this.Text10.Borders = DevExpress.XtraPrinting.BorderSide.None;
            this.Text10.BorderWidth = 1F;
            this.Text10.CanGrow = false;
            this.Text10.Font = new System.Drawing.Font("Arial", 10F, System.Drawing.FontStyle.Underline);
            this.Text10.ForeColor = System.Drawing.Color.Black;
            this.Text10.LocationFloat = new DevExpress.Utils.PointFloat(1.49115E+08F, 15.34722F);
            this.Text10.Name = "Text10";
            this.Text10.Padding = new DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100F);
            this.Text10.SizeF = new System.Drawing.SizeF(897.7778F, 15.34722F);
            this.Text10.Text = "DataNascita";
            this.Text10.TextAlignment = DevExpress.XtraPrinting.TextAlignment.TopLeft;
            // 
            // Text11
            // 
            this.Text11.BackColor = System.Drawing.Color.Transparent;
            this.Text11.BorderColor = System.Drawing.Color.Black;
            this.Text11.Borders = DevExpress.XtraPrinting.BorderSide.None;
            this.Text11.BorderWidth = 1F;
            this.Text11.CanGrow = false;
            this.Text11.Font = new System.Drawing.Font("Arial", 10F, System.Drawing.FontStyle.Underline);
            this.Text11.ForeColor = System.Drawing.Color.Black;
            this.Text11.LocationFloat = new DevExpress.Utils.PointFloat(1.491146E+08F, 15.34722F);
            this.Text11.Name = "Text11";
            this.Text11.Padding = new DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100F);
            this.Text11.SizeF = new System.Drawing.SizeF(333.8195F, 15.34722F);
            this.Text11.Text = "ComuneNascita";
            this.Text11.TextAlignment = DevExpress.XtraPrinting.TextAlignment.TopLeft;
            // 
            // Text12
            // 
            this.Text12.BackColor = System.Drawing.Color.Transparent;
            this.Text12.BorderColor = System.Drawing.Color.Black;
            this.Text12.Borders = DevExpress.XtraPrinting.BorderSide.None;
            this.Text12.BorderWidth = 1F;
            this.Text12.CanGrow = false;
            this.Text12.Font = new System.Drawing.Font("Arial", 10F, System.Drawing.FontStyle.Underline);
            this.Text12.ForeColor = System.Drawing.Color.Black;
            this.Text12.LocationFloat = new DevExpress.Utils.PointFloat(1.491144E+08F, 15.34722F);
            this.Text12.Name = "Text12";
            this.Text12.Padding = new DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100F);
            this.Text12.SizeF = new System.Drawing.SizeF(260.6945F, 15.34722F);
            this.Text12.Text = "ProvNascita";
            this.Text12.TextAlignment = DevExpress.XtraPrinting.TextAlignment.TopLeft;
            // 
            // Text13
            // 
            this.Text13.BackColor = System.Drawing.Color.Transparent;
            this.Text13.BorderColor = System.Drawing.Color.Black;
            this.Text13.Borders = DevExpress.XtraPrinting.BorderSide.None;
            this.Text13.BorderWidth = 1F;
            this.Text13.CanGrow = false;
            this.Text13.Font = new System.Drawing.Font("Arial", 10F, System.Drawing.FontStyle.Underline);
            this.Text13.ForeColor = System.Drawing.Color.Black;
            this.Text13.LocationFloat = new DevExpress.Utils.PointFloat(1.491135E+08F, 15.34722F);
            this.Text13.Name = "Text13";
            this.Text13.Padding = new DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100F);
            this.Text13.SizeF = new System.Drawing.SizeF(897.7778F, 15.34722F);
            this.Text13.Text = "CodFis";
            this.Text13.TextAlignment = DevExpress.XtraPrinting.TextAlignment.TopLeft;
            // 
            // Text14
            // 
            this.Text14.BackColor = System.Drawing.Color.Transparent;
            this.Text14.BorderColor = System.Drawing.Color.Black;
            this.Text14.Borders = DevExpress.XtraPrinting.BorderSide.None;
            this.Text14.BorderWidth = 1F;
            this.Text14.CanGrow = false;
            this.Text14.Font = new System.Drawing.Font("Arial", 10F, System.Drawing.FontStyle.Underline);
            this.Text14.ForeColor = System.Drawing.Color.Black;
            this.Text14.LocationFloat = new DevExpress.Utils.PointFloat(1.491126E+08F, 15.34722F);
            this.Text14.Name = "Text14";
            this.Text14.Padding = new DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100F);
            this.Text14.SizeF = new System.Drawing.SizeF(897.7778F, 15.34722F);
            this.Text14.Text = "Materia";
            this.Text14.TextAlignment = DevExpress.XtraPrinting.TextAlignment.TopLeft;
            // 
            // Text15
            // 
            this.Text15.BackColor = System.Drawing.Color.Transparent;
            this.Text15.BorderColor = System.Drawing.Color.Black;
            this.Text15.Borders = DevExpress.XtraPrinting.BorderSide.None;
            this.Text15.BorderWidth = 1F;
            this.Text15.CanGrow = false;
            this.Text15.Font = new System.Drawing.Font("Arial", 10F, System.Drawing.FontStyle.Underline);
            this.Text15.ForeColor = System.Drawing.Color.Black;
            this.Text15.LocationFloat = new DevExpress.Utils.PointFloat(1.49112E+08F, 15.34722F);
            this.Text15.Name = "Text15";
            this.Text15.Padding = new DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100F);
            this.Text15.SizeF = new System.Drawing.SizeF(511.0417F, 15.34722F);
            this.Text15.Text = "CodScuole_Scuole";
            this.Text15.TextAlignment = DevExpress.XtraPrinting.TextAlignment.TopLeft;
            // 
            // Text16
            // 
            this.Text16.BackColor = System.Drawing.Color.Transparent;
            this.Text16.BorderColor = System.Drawing.Color.Black;
            this.Text16.Borders = DevExpress.XtraPrinting.BorderSide.None;
            this.Text16.BorderWidth = 1F;
            this.Text16.CanGrow = false;
            this.Text16.Font = new System.Drawing.Font("Arial", 10F, System.Drawing.FontStyle.Underline);
            this.Text16.ForeColor = System.Drawing.Color.Black;
            this.Text16.LocationFloat = new DevExpress.Utils.PointFloat(1.491111E+08F, 15.34722F);
            this.Text16.Name = "Text16";
            this.Text16.Padding = new DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100F);
            this.Text16.SizeF = new System.Drawing.SizeF(897.7778F, 15.34722F);
            this.Text16.Text = "Presidenza";
            this.Text16.TextAlignment = DevExpress.XtraPrinting.TextAlignment.TopLeft;
            // 
            // Text17
            // 
            this.Text17.BackColor = System.Drawing.Color.Transparent;
            this.Text17.BorderColor = System.Drawing.Color.Black;
            this.Text17.Borders = DevExpress.XtraPrinting.BorderSide.None;
            this.Text17.BorderWidth = 1F;
            this.Text17.CanGrow = false;
            this.Text17.Font = new System.Drawing.Font("Arial", 10F, System.Drawing.FontStyle.Underline);
            this.Text17.ForeColor = System.Drawing.Color.Black;
            this.Text17.LocationFloat = new DevExpress.Utils.PointFloat(1.491102E+08F, 15.34722F);
            this.Text17.Name = "Text17";
            this.Text17.Padding = new DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100F);
            this.Text17.SizeF = new System.Drawing.SizeF(897.7778F, 15.34722F);
            this.Text17.Text = "Indirizzo";
            this.Text17.TextAlignment = DevExpress.XtraPrinting.TextAlignment.TopLeft;
            // 
            // Text18
            // 
            this.Text18.BackColor = System.Drawing.Color.Transparent;
            this.Text18.BorderColor = System.Drawing.Color.Black;
            this.Text18.Borders = DevExpress.XtraPrinting.BorderSide.None;
            this.Text18.BorderWidth = 1F;
            this.Text18.CanGrow = false;
            this.Text18.Font = new System.Drawing.Font("Arial", 10F, System.Drawing.FontStyle.Underline);
            this.Text18.ForeColor = System.Drawing.Color.Black;
            this.Text18.LocationFloat = new DevExpress.Utils.PointFloat(1.491093E+08F, 15.34722F);
            this.Text18.Name = "Text18";
            this.Text18.Padding = new DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100F);
            this.Text18.SizeF = new System.Drawing.SizeF(897.7778F, 15.34722F);
            this.Text18.Text = "Comune";
            this.Text18.TextAlignment = DevExpress.XtraPrinting.TextAlignment.TopLeft;
            // 
            // Text19
            // 
            this.Text19.BackColor = System.Drawing.Color.Transparent;
            this.Text19.BorderColor = System.Drawing.Color.Black;
            this.Text19.Borders = DevExpress.XtraPrinting.BorderSide.None;
            this.Text19.BorderWidth = 1F;
            this.Text19.CanGrow = false;
            this.Text19.Font = new System.Drawing.Font("Arial", 10F, System.Drawing.FontStyle.Underline);
            this.Text19.ForeColor = System.Drawing.Color.Black;
            this.Text19.LocationFloat = new DevExpress.Utils.PointFloat(1.491084E+08F, 15.34722F);
            this.Text19.Name = "Text19";
            this.Text19.Padding = new DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100F);
            this.Text19.SizeF = new System.Drawing.SizeF(897.7778F, 15.34722F);
            this.Text19.Text = "Prov";
            this.Text19.TextAlignment = DevExpress.XtraPrinting.TextAlignment.TopLeft;
            // 
            // Text20
            // 
            this.Text20.BackColor = System.Drawing.Color.Transparent;
            this.Text20.BorderColor = System.Drawing.Color.Black;
            this.Text20.Borders = DevExpress.XtraPrinting.BorderSide.None;
            this.Text20.BorderWidth = 1F;
            this.Text20.CanGrow = false;
            this.Text20.Font = new System.Drawing.Font("Arial", 10F, System.Drawing.FontStyle.Underline);
            this.Text20.ForeColor = System.Drawing.Color.Black;
            this.Text20.LocationFloat = new DevExpress.Utils.PointFloat(1.491075E+08F, 15.34722F);
            this.Text20.Name = "Text20";
            this.Text20.Padding = new DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100F);
            this.Text20.SizeF = new System.Drawing.SizeF(897.7778F, 15.34722F);
            this.Text20.Text = "Cap";
            this.Text20.TextAlignment = DevExpress.XtraPrinting.TextAlignment.TopLeft;
            // 
            // Text21
            // 
            this.Text21.BackColor = System.Drawing.Color.Transparent;
            this.Text21.BorderColor = System.Drawing.Color.Black;
            this.Text21.Borders = DevExpress.XtraPrinting.BorderSide.None;
            this.Text21.BorderWidth = 1F;
            this.Text21.CanGrow = false;
            this.Text21.Font = new System.Drawing.Font("Arial", 10F, System.Drawing.FontStyle.Underline);
            this.Text21.ForeColor = System.Drawing.Color.Black;
            this.Text21.LocationFloat = new DevExpress.Utils.PointFloat(1.491071E+08F, 15.34722F);
            this.Text21.Name = "Text21";
            this.Text21.Padding = new DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100F);
            this.Text21.SizeF = new System.Drawing.SizeF(430.2778F, 15.34722F);
            this.Text21.Text = "Telefono1";
            this.Text21.TextAlignment = DevExpress.XtraPrinting.TextAlignment.TopLeft;
            // 
            // Text22
            // 
            this.Text22.BackColor = System.Drawing.Color.Transparent;
            this.Text22.BorderColor = System.Drawing.Color.Black;
            this.Text22.Borders = DevExpress.XtraPrinting.BorderSide.None;
            this.Text22.BorderWidth = 1F;
            this.Text22.CanGrow = false;
            this.Text22.Font = new System.Drawing.Font("Arial", 10F, System.Drawing.FontStyle.Underline);
            this.Text22.ForeColor = System.Drawing.Color.Black;
            this.Text22.LocationFloat = new DevExpress.Utils.PointFloat(1.491062E+08F, 15.34722F);
            this.Text22.Name = "Text22";
            this.Text22.Padding = new DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100F);
            this.Text22.SizeF = new System.Drawing.SizeF(897.7778F, 15.34722F);
            this.Text22.Text = "TipoTelefono1";
            this.Text22.TextAlignment = DevExpress.XtraPrinting.TextAlignment.TopLeft;
            // 
            // Text23
            // 
            this.Text23.BackColor = System.Drawing.Color.Transparent;
            this.Text23.BorderColor = System.Drawing.Color.Black;
            this.Text23.Borders = DevExpress.XtraPrinting.BorderSide.None;
            this.Text23.BorderWidth = 1F;
            this.Text23.CanGrow = false;
            this.Text23.Font = new System.Drawing.Font("Arial", 10F, System.Drawing.FontStyle.Underline);
            this.Text23.ForeColor = System.Drawing.Color.Black;
            this.Text23.LocationFloat = new DevExpress.Utils.PointFloat(1.491053E+08F, 15.34722F);
            this.Text23.Name = "Text23";
            this.Text23.Padding = new DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100F);
            this.Text23.SizeF = new System.Drawing.SizeF(897.7778F, 15.34722F);
            this.Text23.Text = "Telefono2";
            this.Text23.TextAlignment = DevExpress.XtraPrinting.TextAlignment.TopLeft;
            // 
            // Text24
            // 
            this.Text24.BackColor = System.Drawing.Color.Transparent;
            this.Text24.BorderColor = System.Drawing.Color.Black;
            this.Text24.Borders = DevExpress.XtraPrinting.BorderSide.None;
            this.Text24.BorderWidth = 1F;
            this.Text24.CanGrow = false;
            this.Text24.Font = new System.Drawing.Font("Arial", 10F, System.Drawing.FontStyle.Underline);
            this.Text24.ForeColor = System.Drawing.Color.Black;
            this.Text24.LocationFloat = new DevExpress.Utils.PointFloat(1.491044E+08F, 15.34722F);
            this.Text24.Name = "Text24";
            this.Text24.Padding = new DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100F);
            this.Text24.SizeF = new System.Drawing.SizeF(897.7778F, 15.34722F);
            this.Text24.Text = "TipoTelefono2";
            this.Text24.TextAlignment = DevExpress.XtraPrinting.TextAlignment.TopLeft;
            // 
            // Text25
            // 
            this.Text25.BackColor = System.Drawing.Color.Transparent;
            this.Text25.BorderColor = System.Drawing.Color.Black;
            this.Text25.Borders = DevExpress.XtraPrinting.BorderSide.None;
            this.Text25.BorderWidth = 1F;
            this.Text25.CanGrow = false;
            this.Text25.Font = new System.Drawing.Font("Arial", 10F, System.Drawing.FontStyle.Underline);
            this.Text25.ForeColor = System.Drawing.Color.Black;
            this.Text25.LocationFloat = new DevExpress.Utils.PointFloat(1.491037E+08F, 15.34722F);
            this.Text25.Name = "Text25";
            this.Text25.Padding = new DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100F);
            this.Text25.SizeF = new System.Drawing.SizeF(659.6528F, 15.34722F);
            this.Text25.Text = "Email";
            this.Text25.TextAlignment = DevExpress.XtraPrinting.TextAlignment.TopLeft;
            // 
            // Text26
            // 
            this.Text26.BackColor = System.Drawing.Color.Transparent;
            this.Text26.BorderColor = System.Drawing.Color.Black;
            this.Text26.Borders = DevExpress.XtraPrinting.BorderSide.None;
            this.Text26.BorderWidth = 1F;
            this.Text26.CanGrow = false;
            this.Text26.Font = new System.Drawing.Font("Arial", 10F, System.Drawing.FontStyle.Underline);
            this.Text26.ForeColor = System.Drawing.Color.Black;
            this.Text26.LocationFloat = new DevExpress.Utils.PointFloat(1.491028E+08F, 15.34722F);
            this.Text26.Name = "Text26";
            this.Text26.Padding = new DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100F);
            this.Text26.SizeF = new System.Drawing.SizeF(897.7778F, 15.34722F);
            this.Text26.Text = "GiornoLibero";
            this.Text26.TextAlignment = DevExpress.XtraPrinting.TextAlignment.TopLeft;
            // 
            // Text28
            // 
            this.Text28.BackColor = System.Drawing.Color.Transparent;
            this.Text28.BorderColor = System.Drawing.Color.Black;
            this.Text28.Borders = DevExpress.XtraPrinting.BorderSide.None;
            this.Text28.BorderWidth = 1F;
            this.Text28.CanGrow = false;
            this.Text28.Font = new System.Drawing.Font("Arial", 10F, System.Drawing.FontStyle.Underline);
            this.Text28.ForeColor = System.Drawing.Color.Black;
            this.Text28.LocationFloat = new DevExpress.Utils.PointFloat(1.49101E+08F, 15.34722F);
            this.Text28.Name = "Text28";
            this.Text28.Padding = new DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100F);
            this.Text28.SizeF = new System.Drawing.SizeF(897.7778F, 15.34722F);
            this.Text28.Text = "ISNote";
            this.Text28.TextAlignment = DevExpress.XtraPrinting.TextAlignment.TopLeft;
            // 
            // Text29
            // 
            this.Text29.BackColor = System.Drawing.Color.Transparent;
            this.Text29.BorderColor = System.Drawing.Color.Black;
            this.Text29.Borders = DevExpress.XtraPrinting.BorderSide.None;
            this.Text29.BorderWidth = 1F;
            this.Text29.CanGrow = false;
            this.Text29.Font = new System.Drawing.Font("Arial", 10F, System.Drawing.FontStyle.Underline);
            this.Text29.ForeColor = System.Drawing.Color.Black;
            this.Text29.LocationFloat = new DevExpress.Utils.PointFloat(1.491001E+08F, 15.34722F);
            this.Text29.Name = "Text29";
            this.Text29.Padding = new DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100F);
            this.Text29.SizeF = new System.Drawing.SizeF(897.7778F, 15.34722F);
            this.Text29.Text = "xAlnerel";
            this.Text29.TextAlignment = DevExpress.XtraPrinting.TextAlignment.TopLeft;
            // 
            // Text30
            // 
            this.Text30.BackColor = System.Drawing.Color.Transparent;
            this.Text30.BorderColor = System.Drawing.Color.Black;
            this.Text30.Borders = DevExpress.XtraPrinting.BorderSide.None;
            this.Text30.BorderWidth = 1F;
            this.Text30.CanGrow = false;
            this.Text30.Font = new System.Drawing.Font("Arial", 10F, System.Drawing.FontStyle.Underline);
            this.Text30.ForeColor = System.Drawing.Color.Black;
            this.Text30.LocationFloat = new DevExpress.Utils.PointFloat(1.490992E+08F, 15.34722F);
            this.Text30.Name = "Text30";
            this.Text30.Padding = new DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100F);
            this.Text30.SizeF = new System.Drawing.SizeF(897.7778F, 15.34722F);
            this.Text30.Text = "id";
            this.Text30.TextAlignment = DevExpress.XtraPrinting.TextAlignment.TopRight;
            // 
            // Text31
            // 
            this.Text31.BackColor = System.Drawing.Color.Transparent;
            this.Text31.BorderColor = System.Drawing.Color.Black;
            this.Text31.Borders = DevExpress.XtraPrinting.BorderSide.None;
            this.Text31.BorderWidth = 1F;
            this.Text31.CanGrow = false;
            this.Text31.Font = new System.Drawing.Font("Arial", 10F, System.Drawing.FontStyle.Underline);
            this.Text31.ForeColor = System.Drawing.Color.Black;
            this.Text31.LocationFloat = new DevExpress.Utils.PointFloat(1.490983E+08F, 15.34722F);
            this.Text31.Name = "Text31";
            this.Text31.Padding = new DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100F);
            this.Text31.SizeF = new System.Drawing.SizeF(897.7778F, 15.34722F);
            this.Text31.Text = "Codice_Docenti";
            this.Text31.TextAlignment = DevExpress.XtraPrinting.TextAlignment.TopLeft;
            // 
            // Text32
            // 
            this.Text32.BackColor = System.Drawing.Color.Transparent;
            this.Text32.BorderColor = System.Drawing.Color.Black;
            this.Text32.Borders = DevExpress.XtraPrinting.BorderSide.None;
            this.Text32.BorderWidth = 1F;
            this.Text32.CanGrow = false;
            this.Text32.Font = new System.Drawing.Font("Arial", 10F, System.Drawing.FontStyle.Underline);
            this.Text32.ForeColor = System.Drawing.Color.Black;
            this.Text32.LocationFloat = new DevExpress.Utils.PointFloat(1.490979E+08F, 15.34722F);
            this.Text32.Name = "Text32";
            this.Text32.Padding = new DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100F);
            this.Text32.SizeF = new System.Drawing.SizeF(333.8195F, 15.34722F);
            this.Text32.Text = "Classe";
            this.Text32.TextAlignment = DevExpress.XtraPrinting.TextAlignment.TopRight;
            // 
            // Text33
            // 
            this.Text33.BackColor = System.Drawing.Color.Transparent;
            this.Text33.BorderColor = System.Drawing.Color.Black;
            this.Text33.Borders = DevExpress.XtraPrinting.BorderSide.None;
            this.Text33.BorderWidth = 1F;
            this.Text33.CanGrow = false;
            this.Text33.Font = new System.Drawing.Font("Arial", 10F, System.Drawing.FontStyle.Underline);
            this.Text33.ForeColor = System.Drawing.Color.Black;
            this.Text33.LocationFloat = new DevExpress.Utils.PointFloat(1.490976E+08F, 15.34722F);
            this.Text33.Name = "Text33";
            this.Text33.Padding = new DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100F);
            this.Text33.SizeF = new System.Drawing.SizeF(345.0695F, 15.34722F);
            this.Text33.Text = "Sezione";
            this.Text33.TextAlignment = DevExpress.XtraPrinting.TextAlignment.TopLeft;
            // 
            // Text34
            // 
            this.Text34.BackColor = System.Drawing.Color.Transparent;
            this.Text34.BorderColor = System.Drawing.Color.Black;
            this.Text34.Borders = DevExpress.XtraPrinting.BorderSide.None;
            this.Text34.BorderWidth = 1F;
            this.Text34.CanGrow = false;
            this.Text34.Font = new System.Drawing.Font("Arial", 10F, System.Drawing.FontStyle.Underline);
            this.Text34.ForeColor = System.Drawing.Color.Black;
            this.Text34.LocationFloat = new DevExpress.Utils.PointFloat(1.490972E+08F, 15.34722F);
            this.Text34.Name = "Text34";
            this.Text34.Padding = new DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100F);
            this.Text34.SizeF = new System.Drawing.SizeF(333.8195F, 15.34722F);
            this.Text34.Text = "CodiceSperim_Mappa";
            this.Text34.TextAlignment = DevExpress.XtraPrinting.TextAlignment.TopLeft;
            // 
            // Text35
            // 
            this.Text35.BackColor = System.Drawing.Color.Transparent;
            this.Text35.BorderColor = System.Drawing.Color.Black;
            this.Text35.Borders = DevExpress.XtraPrinting.BorderSide.None;
            this.Text35.BorderWidth = 1F;
            this.Text35.CanGrow = false;
            this.Text35.Font = new System.Drawing.Font("Arial", 10F, System.Drawing.FontStyle.Underline);
            this.Text35.ForeColor = System.Drawing.Color.Black;
            this.Text35.LocationFloat = new DevExpress.Utils.PointFloat(1.490963E+08F, 15.34722F);
            this.Text35.Name = "Text35";
            this.Text35.Padding = new DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100F);
            this.Text35.SizeF = new System.Drawing.SizeF(897.7778F, 15.34722F);
            this.Text35.Text = "CodiceSpecializ_Mappa";
            this.Text35.TextAlignment = DevExpress.XtraPrinting.TextAlignment.TopLeft;
            // 
            // Text36
            // 
            this.Text36.BackColor = System.Drawing.Color.Transparent;
            this.Text36.BorderColor = System.Drawing.Color.Black;
            this.Text36.Borders = DevExpress.XtraPrinting.BorderSide.None;
            this.Text36.BorderWidth = 1F;
            this.Text36.CanGrow = false;
            this.Text36.Font = new System.Drawing.Font("Arial", 10F, System.Drawing.FontStyle.Underline);
            this.Text36.ForeColor = System.Drawing.Color.Black;
            this.Text36.LocationFloat = new DevExpress.Utils.PointFloat(1.490954E+08F, 15.34722F);
            this.Text36.Name = "Text36";
            this.Text36.Padding = new DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100F);
            this.Text36.SizeF = new System.Drawing.SizeF(897.7778F, 15.34722F);
            this.Text36.Text = "Cod_Materie";
            this.Text36.TextAlignment = DevExpress.XtraPrinting.TextAlignment.TopLeft;
            // 
            // Text37
            // 
            this.Text37.BackColor = System.Drawing.Color.Transparent;
            this.Text37.BorderColor = System.Drawing.Color.Black;
            this.Text37.Borders = DevExpress.XtraPrinting.BorderSide.None;
            this.Text37.BorderWidth = 1F;
            this.Text37.CanGrow = false;
            this.Text37.Font = new System.Drawing.Font("Arial", 10F, System.Drawing.FontStyle.Underline);
            this.Text37.ForeColor = System.Drawing.Color.Black;
            this.Text37.LocationFloat = new DevExpress.Utils.PointFloat(1.490945E+08F, 15.34722F);
            this.Text37.Name = "Text37";
            this.Text37.Padding = new DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100F);
            this.Text37.SizeF = new System.Drawing.SizeF(897.7778F, 15.34722F);
            this.Text37.Text = "Disciplina";
            this.Text37.TextAlignment = DevExpress.XtraPrinting.TextAlignment.TopLeft;
            // 
            // Text38
            // 
            this.Text38.BackColor = System.Drawing.Color.Transparent;
            this.Text38.BorderColor = System.Drawing.Color.Black;
            this.Text38.Borders = DevExpress.XtraPrinting.BorderSide.None;
            this.Text38.BorderWidth = 1F;
            this.Text38.CanGrow = false;
            this.Text38.Font = new System.Drawing.Font("Arial", 10F, System.Drawing.FontStyle.Underline);
            this.Text38.ForeColor = System.Drawing.Color.Black;
            this.Text38.LocationFloat = new DevExpress.Utils.PointFloat(1.490936E+08F, 15.34722F);
            this.Text38.Name = "Text38";
            this.Text38.Padding = new DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100F);
            this.Text38.SizeF = new System.Drawing.SizeF(897.7778F, 15.34722F);
            this.Text38.Text = "Idutente";
            this.Text38.TextAlignment = DevExpress.XtraPrinting.TextAlignment.TopRight;
            // 
            // Text39
            // 
            this.Text39.BackColor = System.Drawing.Color.Transparent;
            this.Text39.BorderColor = System.Drawing.Color.Black;
            this.Text39.Borders = DevExpress.XtraPrinting.BorderSide.None;
            this.Text39.BorderWidth = 1F;
            this.Text39.CanGrow = false;
            this.Text39.Font = new System.Drawing.Font("Arial", 10F, System.Drawing.FontStyle.Underline);
            this.Text39.ForeColor = System.Drawing.Color.Black;
            this.Text39.LocationFloat = new DevExpress.Utils.PointFloat(1.490927E+08F, 15.34722F);
            this.Text39.Name = "Text39";
            this.Text39.Padding = new DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100F);
            this.Text39.SizeF = new System.Drawing.SizeF(897.7778F, 15.34722F);
            this.Text39.Text = "Utente";
            this.Text39.TextAlignment = DevExpress.XtraPrinting.TextAlignment.TopLeft;
            // 
            // Text40
            // 
            this.Text40.BackColor = System.Drawing.Color.Transparent;
            this.Text40.BorderColor = System.Drawing.Color.Black;
            this.Text40.Borders = DevExpress.XtraPrinting.BorderSide.None;
            this.Text40.BorderWidth = 1F;
            this.Text40.CanGrow = false;
            this.Text40.Font = new System.Drawing.Font("Arial", 10F, System.Drawing.FontStyle.Underline);
            this.Text40.ForeColor = System.Drawing.Color.Black;
            this.Text40.LocationFloat = new DevExpress.Utils.PointFloat(1.490918E+08F, 15.34722F);
            this.Text40.Name = "Text40";
            this.Text40.Padding = new DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100F);
            this.Text40.SizeF = new System.Drawing.SizeF(897.7778F, 15.34722F);
            this.Text40.Text = "DataIns";
            this.Text40.TextAlignment = DevExpress.XtraPrinting.TextAlignment.TopLeft;
            // 
            // Text41
            // 
            this.Text41.BackColor = System.Drawing.Color.Transparent;
            this.Text41.BorderColor = System.Drawing.Color.Black;
            this.Text41.Borders = DevExpress.XtraPrinting.BorderSide.None;
            this.Text41.BorderWidth = 1F;
            this.Text41.CanGrow = false;
            this.Text41.Font = new System.Drawing.Font("Arial", 10F, System.Drawing.FontStyle.Underline);
            this.Text41.ForeColor = System.Drawing.Color.Black;
            this.Text41.LocationFloat = new DevExpress.Utils.PointFloat(1.490909E+08F, 15.34722F);
            this.Text41.Name = "Text41";
            this.Text41.Padding = new DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100F);
            this.Text41.SizeF = new System.Drawing.SizeF(897.7778F, 15.34722F);
            this.Text41.Text = "DataMod";
            this.Text41.TextAlignment = DevExpress.XtraPrinting.TextAlignment.TopLeft;
            // 
            // Text111
            // 
            this.Text111.BackColor = System.Drawing.Color.Transparent;
            this.Text111.BorderColor = System.Drawing.Color.Black;
            this.Text111.Borders = DevExpress.XtraPrinting.BorderSide.None;
            this.Text111.BorderWidth = 1F;
            this.Text111.CanGrow = false;
            this.Text111.Font = new System.Drawing.Font("Arial", 10F, System.Drawing.FontStyle.Underline);
            this.Text111.ForeColor = System.Drawing.Color.Black;
            this.Text111.LocationFloat = new DevExpress.Utils.PointFloat(1.491267E+08F, 15.34722F);
            this.Text111.Name = "Text111";
            this.Text111.Padding = new DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100F);
            this.Text111.SizeF = new System.Drawing.SizeF(897.7778F, 15.34722F);
            this.Text111.Text = "OraPomeriggioInizio";
            this.Text111.TextAlignment = DevExpress.XtraPrinting.TextAlignment.TopLeft;
            // 
            // Text112
            // 
            this.Text112.BackColor = System.Drawing.Color.Transparent;
            this.Text112.BorderColor = System.Drawing.Color.Black;
            this.Text112.Borders = DevExpress.XtraPrinting.BorderSide.None;
            this.Text112.BorderWidth = 1F;
            this.Text112.CanGrow = false;
            this.Text112.Font = new System.Drawing.Font("Arial", 10F, System.Drawing.FontStyle.Underline);
            this.Text112.ForeColor = System.Drawing.Color.Black;
            this.Text112.LocationFloat = new DevExpress.Utils.PointFloat(1.491276E+08F, 15.34722F);
            this.Text112.Name = "Text112";
            this.Text112.Padding = new DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100F);
            this.Text112.SizeF = new System.Drawing.SizeF(897.7778F, 15.34722F);
            this.Text112.Text = "OraPomeriggioFine";
            this.Text112.TextAlignment = DevExpress.XtraPrinting.TextAlignment.TopLeft;
            // 
            // Text113
            // 
            this.Text113.BackColor = System.Drawing.Color.Transparent;
            this.Text113.BorderColor = System.Drawing.Color.Black;
            this.Text113.Borders = DevExpress.XtraPrinting.BorderSide.None;
            this.Text113.BorderWidth = 1F;
            this.Text113.CanGrow = false;
            this.Text113.Font = new System.Drawing.Font("Arial", 10F, System.Drawing.FontStyle.Underline);
            this.Text113.ForeColor = System.Drawing.Color.Black;
            this.Text113.LocationFloat = new DevExpress.Utils.PointFloat(1.491285E+08F, 15.34722F);
            this.Text113.Name = "Text113";
            this.Text113.Padding = new DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100F);
            this.Text113.SizeF = new System.Drawing.SizeF(897.7778F, 15.34722F);
            this.Text113.Text = "OraPomeriggioIntInizio";
            this.Text113.TextAlignment = DevExpress.XtraPrinting.TextAlignment.TopLeft;
            // 
            // Text114
            // 
            this.Text114.BackColor = System.Drawing.Color.Transparent;
            this.Text114.BorderColor = System.Drawing.Color.Black;
            this.Text114.Borders = DevExpress.XtraPrinting.BorderSide.None;
            this.Text114.BorderWidth = 1F;
            this.Text114.CanGrow = false;
            this.Text114.Font = new System.Drawing.Font("Arial", 10F, System.Drawing.FontStyle.Underline);
            this.Text114.ForeColor = System.Drawing.Color.Black;
            this.Text114.LocationFloat = new DevExpress.Utils.PointFloat(1.491294E+08F, 15.34722F);
            this.Text114.Name = "Text114";
            this.Text114.Padding = new DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100F);
            this.Text114.SizeF = new System.Drawing.SizeF(897.7778F, 15.34722F);
            this.Text114.Text = "OraPomeriggioIntFine";
            this.Text114.TextAlignment = DevExpress.XtraPrinting.TextAlignment.TopLeft;
            // 
            // Text115
            // 
            this.Text115.BackColor = System.Drawing.Color.Transparent;
            this.Text115.BorderColor = System.Drawing.Color.Black;
            this.Text115.Borders = DevExpress.XtraPrinting.BorderSide.None;
            this.Text115.BorderWidth = 1F;
            this.Text115.CanGrow = false;
            this.Text115.Font = new System.Drawing.Font("Arial", 10F, System.Drawing.FontStyle.Underline);
            this.Text115.ForeColor = System.Drawing.Color.Black;
            this.Text115.LocationFloat = new DevExpress.Utils.PointFloat(1.491231E+08F, 15.34722F);
            this.Text115.Name = "Text115";
            this.Text115.Padding = new DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100F);
            this.Text115.SizeF = new System.Drawing.SizeF(897.7778F, 15.34722F);
            this.Text115.Text = "codForteSistema";
            this.Text115.TextAlignment = DevExpress.XtraPrinting.TextAlignment.TopLeft;
            // 
            // Text116
            // 
            this.Text116.BackColor = System.Drawing.Color.Transparent;
            this.Text116.BorderColor = System.Drawing.Color.Black;
            this.Text116.Borders = DevExpress.XtraPrinting.BorderSide.None;
            this.Text116.BorderWidth = 1F;
            this.Text116.CanGrow = false;
            this.Text116.Font = new System.Drawing.Font("Arial", 10F, System.Drawing.FontStyle.Underline);
            this.Text116.ForeColor = System.Drawing.Color.Black;
            this.Text116.LocationFloat = new DevExpress.Utils.PointFloat(1.49124E+08F, 15.34722F);
            this.Text116.Name = "Text116";
            this.Text116.Padding = new DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100F);
            this.Text116.SizeF = new System.Drawing.SizeF(897.7778F, 15.34722F);
            this.Text116.Text = "DescTipoIstituto";
            this.Text116.TextAlignment = DevExpress.XtraPrinting.TextAlignment.TopLeft;
            // 
            // Text117
            // 
            this.Text117.BackColor = System.Drawing.Color.Transparent;
            this.Text117.BorderColor = System.Drawing.Color.Black;
            this.Text117.Borders = DevExpress.XtraPrinting.BorderSide.None;
            this.Text117.BorderWidth = 1F;
            this.Text117.CanGrow = false;
            this.Text117.Font = new System.Drawing.Font("Arial", 10F, System.Drawing.FontStyle.Underline);
            this.Text117.ForeColor = System.Drawing.Color.Black;
            this.Text117.LocationFloat = new DevExpress.Utils.PointFloat(1.491249E+08F, 15.34722F);
            this.Text117.Name = "Text117";
            this.Text117.Padding = new DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100F);
            this.Text117.SizeF = new System.Drawing.SizeF(897.7778F, 15.34722F);
            this.Text117.Text = "DescCaratteristica";
            this.Text117.TextAlignment = DevExpress.XtraPrinting.TextAlignment.TopLeft;
            // 
            // Text118
            // 
            this.Text118.BackColor = System.Drawing.Color.Transparent;
            this.Text118.BorderColor = System.Drawing.Color.Black;
            this.Text118.Borders = DevExpress.XtraPrinting.BorderSide.None;
            this.Text118.BorderWidth = 1F;
            this.Text118.CanGrow = false;
            this.Text118.Font = new System.Drawing.Font("Arial", 10F, System.Drawing.FontStyle.Underline);
            this.Text118.ForeColor = System.Drawing.Color.Black;
            this.Text118.LocationFloat = new DevExpress.Utils.PointFloat(1.491258E+08F, 15.34722F);
            this.Text118.Name = "Text118";
            this.Text118.Padding = new DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100F);
            this.Text118.SizeF = new System.Drawing.SizeF(897.7778F, 15.34722F);
            this.Text118.Text = "CodIstitutoRif";
            this.Text118.TextAlignment = DevExpress.XtraPrinting.TextAlignment.TopLeft;
            // 
            // Datadistampa1
            // 
            this.Datadistampa1.BackColor = System.Drawing.Color.Transparent;
            this.Datadistampa1.BorderColor = System.Drawing.Color.Black;
            this.Datadistampa1.Borders = DevExpress.XtraPrinting.BorderSide.None;
            this.Datadistampa1.BorderWidth = 1F;
            this.Datadistampa1.Font = new System.Drawing.Font("Arial", 10F);
            this.Datadistampa1.ForeColor = System.Drawing.Color.Black;
            this.Datadistampa1.LocationFloat = new DevExpress.Utils.PointFloat(1.490841E+08F, 0F);
            this.Datadistampa1.Name = "Datadistampa1";
            this.Datadistampa1.Padding = new DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100F);
            this.Datadistampa1.PageInfo = DevExpress.XtraPrinting.PageInfo.DateTime;
            this.Datadistampa1.SizeF = new System.Drawing.SizeF(69.02778F, 15.34722F);
            this.Datadistampa1.TextAlignment = DevExpress.XtraPrinting.TextAlignment.TopLeft;
            // 
            // Area4
            // 
            this.Area4.HeightF = 0F;
            this.Area4.KeepTogether = true;
            this.Area4.Name = "Area4";
            this.Area4.Padding = new DevExpress.XtraPrinting.PaddingInfo(0, 0, 0, 0, 100F);
            this.Area4.TextAlignment = DevExpress.XtraPrinting.TextAlignment.TopLeft;
            this.Area4.Visible = false;
            // 
            // Area5
            // 
            this.Area5.Controls.AddRange(new DevExpress.XtraReports.UI.XRControl[] {
                                    PaginaNdiM1, Text58, Text59, Text57});
            this.Area5.HeightF = 81F;
            this.Area5.Name = "Area5";
            this.Area5.Padding = new DevExpress.XtraPrinting.PaddingInfo(0, 0, 0, 0, 100F);
            this.Area5.TextAlignment = DevExpress.XtraPrinting.TextAlignment.TopLeft;
            // 
            // PaginaNdiM1
            // 
            this.PaginaNdiM1.BackColor = System.Drawing.Color.Transparent;
            this.PaginaNdiM1.BorderColor = System.Drawing.Color.Black;
            this.PaginaNdiM1.Borders = DevExpress.XtraPrinting.BorderSide.None;
            this.PaginaNdiM1.BorderWidth = 1F;
            this.PaginaNdiM1.Font = new System.Drawing.Font("Times New Roman", 10F, System.Drawing.FontStyle.Bold);
            this.PaginaNdiM1.ForeColor = System.Drawing.Color.Black;
            this.PaginaNdiM1.LocationFloat = new DevExpress.Utils.PointFloat(683.3333F, 58.33333F);
            this.PaginaNdiM1.Name = "PaginaNdiM1";
            this.PaginaNdiM1.Padding = new DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100F);
            this.PaginaNdiM1.SizeF = new System.Drawing.SizeF(116.6667F, 16.52778F);
            this.PaginaNdiM1.TextAlignment = DevExpress.XtraPrinting.TextAlignment.TopCenter;
            // 
            // Text58
            // 
            this.Text58.BackColor = System.Drawing.Color.Transparent;
            this.Text58.BorderColor = System.Drawing.Color.Black;
            this.Text58.Borders = DevExpress.XtraPrinting.BorderSide.None;
            this.Text58.BorderWidth = 1F;
            this.Text58.CanGrow = false;
            this.Text58.Font = new System.Drawing.Font("Arial", 8F, System.Drawing.FontStyle.Bold);
            this.Text58.ForeColor = System.Drawing.Color.Black;
            this.Text58.LocationFloat = new DevExpress.Utils.PointFloat(341.6667F, 58.33333F);
            this.Text58.Name = "Text58";
            this.Text58.Padding = new DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100F);
            this.Text58.SizeF = new System.Drawing.SizeF(140F, 15.83333F);
            this.Text58.Text = "Stampa del PrintDate";
            this.Text58.TextAlignment = DevExpress.XtraPrinting.TextAlignment.TopLeft;
            // 
            // Text59
            // 
            this.Text59.BackColor = System.Drawing.Color.Transparent;
            this.Text59.BorderColor = System.Drawing.Color.Black;
            this.Text59.Borders = DevExpress.XtraPrinting.BorderSide.None;
            this.Text59.BorderWidth = 1F;
            this.Text59.CanGrow = false;
            this.Text59.Font = new System.Drawing.Font("Arial", 9F, System.Drawing.FontStyle.Bold | System.Drawing.FontStyle.Italic);
            this.Text59.ForeColor = System.Drawing.Color.Black;
            this.Text59.LocationFloat = new DevExpress.Utils.PointFloat(16.66667F, 58.33333F);
            this.Text59.Name = "Text59";
            this.Text59.Padding = new DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100F);
            this.Text59.SizeF = new System.Drawing.SizeF(308.3333F, 15.34722F);
            this.Text59.Text = "G.I.AD.A. - Ver. {SedeScolastica.VersioneProgramma}";
            this.Text59.TextAlignment = DevExpress.XtraPrinting.TextAlignment.TopLeft;
            // 
            // Text57
            // 
            this.Text57.BackColor = System.Drawing.Color.Transparent;
            this.Text57.BorderColor = System.Drawing.Color.Black;
            this.Text57.Borders = DevExpress.XtraPrinting.BorderSide.Top;
            this.Text57.BorderWidth = 1F;
            this.Text57.Font = new System.Drawing.Font("Tahoma", 7F, System.Drawing.FontStyle.Underline);
            this.Text57.ForeColor = System.Drawing.Color.Black;
            this.Text57.LocationFloat = new DevExpress.Utils.PointFloat(16.66667F, 8.333333F);
            this.Text57.Name = "Text57";
            this.Text57.Padding = new DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100F);
            this.Text57.SizeF = new System.Drawing.SizeF(782.5F, 11.66667F);
            this.Text57.Text = "Legenda : {SedeScolastica.LegendaPedice}";
            this.Text57.TextAlignment = DevExpress.XtraPrinting.TextAlignment.TopLeft;
            // 
            // xSabatoChiuso
            // 
            this.xSabatoChiuso.Expression = "Iif([SedeScolastica.SabatoChiuso] = True, \'X\', \'\')";
            this.xSabatoChiuso.FieldType = DevExpress.XtraReports.UI.FieldType.String;
            this.xSabatoChiuso.Name = "xSabatoChiuso";
            // 
            // xSeggio
            // 
            this.xSeggio.Expression = "Iif([SedeScolastica.SeggioElettorale] = True, \'X\', \'\')";
            this.xSeggio.FieldType = DevExpress.XtraReports.UI.FieldType.String;
            this.xSeggio.Name = "xSeggio";
            // 
            // topMarginBand1
            // 
            this.topMarginBand1.HeightF = 25F;
            this.topMarginBand1.Name = "topMarginBand1";
            // 
            // bottomMarginBand1
            // 
            this.bottomMarginBand1.HeightF = 25F;
            this.bottomMarginBand1.Name = "bottomMarginBand1";
            // 
            // Line1
            // 
            this.Line1.BackColor = System.Drawing.Color.Transparent;
            this.Line1.BorderColor = System.Drawing.Color.Black;
            this.Line1.Borders = DevExpress.XtraPrinting.BorderSide.Top;
            this.Line1.BorderWidth = 1F;
            this.Line1.Font = new System.Drawing.Font("Times New Roman", 9.75F);
            this.Line1.ForeColor = System.Drawing.Color.Black;
            this.Line1.LocationFloat = new DevExpress.Utils.PointFloat(16.66667F, 33.33333F);
            this.Line1.Name = "Line1";
            this.Line1.Padding = new DevExpress.XtraPrinting.PaddingInfo(0, 0, 0, 0, 100F);
            this.Line1.SizeF = new System.Drawing.SizeF(774.1667F, 2F);
            // 
            // Text65
            // 
            this.Text65.BackColor = System.Drawing.Color.Transparent;
            this.Text65.BorderColor = System.Drawing.Color.Black;
            this.Text65.Borders = DevExpress.XtraPrinting.BorderSide.None;
            this.Text65.BorderWidth = 1F;
            this.Text65.CanGrow = false;
            this.Text65.Font = new System.Drawing.Font("Courier New", 11F, System.Drawing.FontStyle.Bold);
            this.Text65.ForeColor = System.Drawing.Color.Black;
            this.Text65.LocationFloat = new DevExpress.Utils.PointFloat(16.66667F, 0F);
            this.Text65.Name = "Text65";
            this.Text65.Padding = new DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100F);
            this.Text65.SizeF = new System.Drawing.SizeF(775F, 23.54167F);
            this.Text65.Text = "{Docenti.Note}";
            this.Text65.TextAlignment = DevExpress.XtraPrinting.TextAlignment.TopLeft;
            // 
            // Text49
            // 
            this.Text49.BackColor = System.Drawing.Color.Transparent;
            this.Text49.BorderColor = System.Drawing.Color.Black;
            this.Text49.Borders = DevExpress.XtraPrinting.BorderSide.None;
            this.Text49.BorderWidth = 1F;
            this.Text49.CanGrow = false;
            this.Text49.Font = new System.Drawing.Font("Arial", 8F, System.Drawing.FontStyle.Bold);
            this.Text49.ForeColor = System.Drawing.Color.Black;
            this.Text49.LocationFloat = new DevExpress.Utils.PointFloat(308.3333F, 0F);
            this.Text49.Name = "Text49";
            this.Text49.Padding = new DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100F);
            this.Text49.SizeF = new System.Drawing.SizeF(85.69444F, 15.34722F);
            this.Text49.Text = "{Docenti.Sezione_3}  {Docenti.Sigla_Mat_3}";
            this.Text49.TextAlignment = DevExpress.XtraPrinting.TextAlignment.TopLeft;
            this.Text49.Visible = false;
            // 
            // Text47
            // 
            this.Text47.BackColor = System.Drawing.Color.Transparent;
            this.Text47.BorderColor = System.Drawing.Color.Black;
            this.Text47.Borders = DevExpress.XtraPrinting.BorderSide.None;
            this.Text47.BorderWidth = 1F;
            this.Text47.CanGrow = false;
            this.Text47.Font = new System.Drawing.Font("Arial", 8F, System.Drawing.FontStyle.Bold);
            this.Text47.ForeColor = System.Drawing.Color.Black;
            this.Text47.LocationFloat = new DevExpress.Utils.PointFloat(175F, 0F);
            this.Text47.Name = "Text47";
            this.Text47.Padding = new DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100F);
            this.Text47.SizeF = new System.Drawing.SizeF(85.69444F, 15.34722F);
            this.Text47.Text = "{Docenti.Sezione_2}  {Docenti.Sigla_Mat_2}";
            this.Text47.TextAlignment = DevExpress.XtraPrinting.TextAlignment.TopLeft;
            this.Text47.Visible = false;
            // 
            // Text1
            // 
            this.Text1.BackColor = System.Drawing.Color.Transparent;
            this.Text1.BorderColor = System.Drawing.Color.Black;
            this.Text1.Borders = DevExpress.XtraPrinting.BorderSide.None;
            this.Text1.BorderWidth = 1F;
            this.Text1.CanGrow = false;
            this.Text1.Font = new System.Drawing.Font("Arial", 8F, System.Drawing.FontStyle.Bold);
            this.Text1.ForeColor = System.Drawing.Color.Black;
            this.Text1.LocationFloat = new DevExpress.Utils.PointFloat(42.5F, 0F);
            this.Text1.Name = "Text1";
            this.Text1.Padding = new DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100F);
            this.Text1.SizeF = new System.Drawing.SizeF(85.69444F, 15.34722F);
            this.Text1.Text = "{Docenti.Sezione_1}  {Docenti.Sigla_Mat_1}";
            this.Text1.TextAlignment = DevExpress.XtraPrinting.TextAlignment.TopLeft;
            this.Text1.Visible = false;
            // 
            // Text64
            // 
            this.Text64.BackColor = System.Drawing.Color.Transparent;
            this.Text64.BorderColor = System.Drawing.Color.Black;
            this.Text64.Borders = DevExpress.XtraPrinting.BorderSide.Bottom;
            this.Text64.BorderWidth = 1F;
            this.Text64.CanGrow = false;
            this.Text64.Font = new System.Drawing.Font("Courier New", 10F, System.Drawing.FontStyle.Bold | System.Drawing.FontStyle.Italic);
            this.Text64.ForeColor = System.Drawing.Color.Black;
            this.Text64.LocationFloat = new DevExpress.Utils.PointFloat(16.66667F, 108.3333F);
            this.Text64.Name = "Text64";
            this.Text64.Padding = new DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100F);
            this.Text64.SizeF = new System.Drawing.SizeF(808.3333F, 23.54167F);
            this.Text64.Text = "Note:{SedeScolastica.NoteAStampa}";
            this.Text64.TextAlignment = DevExpress.XtraPrinting.TextAlignment.TopLeft;
            // 
            // Text131
            // 
            this.Text131.BackColor = System.Drawing.Color.Transparent;
            this.Text131.BorderColor = System.Drawing.Color.Black;
            this.Text131.Borders = DevExpress.XtraPrinting.BorderSide.None;
            this.Text131.BorderWidth = 1F;
            this.Text131.CanGrow = false;
            this.Text131.Font = new System.Drawing.Font("Courier New", 10F, System.Drawing.FontStyle.Bold | System.Drawing.FontStyle.Italic);
            this.Text131.ForeColor = System.Drawing.Color.Black;
            this.Text131.LocationFloat = new DevExpress.Utils.PointFloat(325F, 50F);
            this.Text131.Name = "Text131";
            this.Text131.Padding = new DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100F);
            this.Text131.SizeF = new System.Drawing.SizeF(500F, 33.33333F);
            this.Text131.Text = "Festa Patrono : {SedeScolastica.SantoPatrono}\nSabato Chiuso :[{@xSabatoChiuso}] S" +
                "eggio [{@xSeggio}]";
            this.Text131.TextAlignment = DevExpress.XtraPrinting.TextAlignment.TopLeft;
            // 
            // Text128
            // 
            this.Text128.BackColor = System.Drawing.Color.Transparent;
            this.Text128.BorderColor = System.Drawing.Color.Black;
            this.Text128.Borders = DevExpress.XtraPrinting.BorderSide.None;
            this.Text128.BorderWidth = 1F;
            this.Text128.CanGrow = false;
            this.Text128.Font = new System.Drawing.Font("Courier New", 10F, System.Drawing.FontStyle.Bold | System.Drawing.FontStyle.Italic);
            this.Text128.ForeColor = System.Drawing.Color.Black;
            this.Text128.LocationFloat = new DevExpress.Utils.PointFloat(325F, 0F);
            this.Text128.Name = "Text128";
            this.Text128.Padding = new DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100F);
            this.Text128.SizeF = new System.Drawing.SizeF(497.2222F, 50F);
            this.Text128.Text = "Preside :{SedeScolastica.Preside}\nVice Preside : {SedeScolastica.VicePreside}  " +
                "\n";
            this.Text128.TextAlignment = DevExpress.XtraPrinting.TextAlignment.TopLeft;
            // 
            // Text130
            // 
            this.Text130.BackColor = System.Drawing.Color.Transparent;
            this.Text130.BorderColor = System.Drawing.Color.Black;
            this.Text130.Borders = DevExpress.XtraPrinting.BorderSide.None;
            this.Text130.BorderWidth = 1F;
            this.Text130.CanGrow = false;
            this.Text130.Font = new System.Drawing.Font("Courier New", 10F, System.Drawing.FontStyle.Bold | System.Drawing.FontStyle.Italic);
            this.Text130.ForeColor = System.Drawing.Color.Black;
            this.Text130.LocationFloat = new DevExpress.Utils.PointFloat(16.66667F, 50F);
            this.Text130.Name = "Text130";
            this.Text130.Padding = new DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100F);
            this.Text130.SizeF = new System.Drawing.SizeF(300F, 33.33333F);
            this.Text130.Text = "Orario Mattino {SedeScolastica.OraMattinoInizio}/{SedeScolastica.OraMattinoFine}" +
                "\nOrario Pomeriggio : {SedeScolastica.OraPomeriggioInizio}/{SedeScolastica.OraPo" +
                "meriggioFine}";
            this.Text130.TextAlignment = DevExpress.XtraPrinting.TextAlignment.TopLeft;
            // 
            // Text127
            // 
            this.Text127.BackColor = System.Drawing.Color.Transparent;
            this.Text127.BorderColor = System.Drawing.Color.Black;
            this.Text127.Borders = DevExpress.XtraPrinting.BorderSide.None;
            this.Text127.BorderWidth = 1F;
            this.Text127.CanGrow = false;
            this.Text127.Font = new System.Drawing.Font("Courier New", 10F, System.Drawing.FontStyle.Bold | System.Drawing.FontStyle.Italic);
            this.Text127.ForeColor = System.Drawing.Color.Black;
            this.Text127.LocationFloat = new DevExpress.Utils.PointFloat(16.66667F, 0F);
            this.Text127.Name = "Text127";
            this.Text127.Padding = new DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100F);
            this.Text127.SizeF = new System.Drawing.SizeF(300F, 50F);
            this.Text127.Text = "Telefono :{SedeScolastica.Telefono} {SedeScolastica.Telefono2} \nFax : {SedeScol" +
                "astica.Fax}  \nEmail Ist.:{SedeScolastica.EmailIstituzionale}\n";
            this.Text127.TextAlignment = DevExpress.XtraPrinting.TextAlignment.TopLeft;
            // 
            // Subreport1
            // 
            this.Subreport1.LocationFloat = new DevExpress.Utils.PointFloat(16.66667F, 141.6667F);
            this.Subreport1.Name = "Subreport1";
            this.Subreport1.ReportSource = new DevExpress.XtraReports.UI.XtraReport();
            this.Subreport1.SizeF = new System.Drawing.SizeF(800F, 50F);
            // 
            // Text56
            // 
            this.Text56.BackColor = System.Drawing.Color.Transparent;
            this.Text56.BorderColor = System.Drawing.Color.Black;
            this.Text56.Borders = DevExpress.XtraPrinting.BorderSide.Bottom;
            this.Text56.BorderWidth = 1F;
            this.Text56.Font = new System.Drawing.Font("Courier New", 10F, System.Drawing.FontStyle.Bold | System.Drawing.FontStyle.Italic);
            this.Text56.ForeColor = System.Drawing.Color.Black;
            this.Text56.LocationFloat = new DevExpress.Utils.PointFloat(16.66667F, 50F);
            this.Text56.Name = "Text56";
            this.Text56.Padding = new DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100F);
            this.Text56.SizeF = new System.Drawing.SizeF(808.3333F, 50F);
            this.Text56.Text = "{SedeScolastica.DescTipoIstituto} - {SedeScolastica.NomeSede}\nSEDE : {SedeScola" +
                "stica.CodSede}\n{SedeScolastica.Indirizzo} {SedeScolastica.Cap} {SedeScolastica" +
                ".Comune} {SedeScolastica.Provincia}";
            this.Text56.TextAlignment = DevExpress.XtraPrinting.TextAlignment.TopLeft;
            // 
            // Text125
            // 
            this.Text125.BackColor = System.Drawing.Color.Transparent;
            this.Text125.BorderColor = System.Drawing.Color.Black;
            this.Text125.Borders = DevExpress.XtraPrinting.BorderSide.None;
            this.Text125.BorderWidth = 1F;
            this.Text125.CanGrow = false;
            this.Text125.Font = new System.Drawing.Font("Times New Roman", 16F, System.Drawing.FontStyle.Bold | System.Drawing.FontStyle.Italic);
            this.Text125.ForeColor = System.Drawing.Color.Black;
            this.Text125.LocationFloat = new DevExpress.Utils.PointFloat(458.3333F, 0F);
            this.Text125.Name = "Text125";
            this.Text125.Padding = new DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100F);
            this.Text125.SizeF = new System.Drawing.SizeF(365.2778F, 50F);
            this.Text125.Text = "FOGLIO VISITA SCUOLA \nA.S.  {SedeScolastica.AnnoScolastico}";
            this.Text125.TextAlignment = DevExpress.XtraPrinting.TextAlignment.TopCenter;
            // 
            // Picture1
            // 
            this.Picture1.BackColor = System.Drawing.Color.Transparent;
            this.Picture1.BorderColor = System.Drawing.Color.Black;
            this.Picture1.Borders = DevExpress.XtraPrinting.BorderSide.None;
            this.Picture1.BorderWidth = 1F;
            this.Picture1.Font = new System.Drawing.Font("Times New Roman", 9.75F);
            this.Picture1.ForeColor = System.Drawing.Color.Black;
            this.Picture1.LocationFloat = new DevExpress.Utils.PointFloat(16.66667F, 0F);
            this.Picture1.Name = "Picture1";
            this.Picture1.Padding = new DevExpress.XtraPrinting.PaddingInfo(0, 0, 0, 0, 100F);
            this.Picture1.SizeF = new System.Drawing.SizeF(59.375F, 47.43056F);
            this.Bands.AddRange(new DevExpress.XtraReports.UI.Band[] {
                                    this.Area3,
                                    this.GroupHeaderArea2,
                                    this.GroupHeaderArea3,
                                    this.GroupHeaderArea1,
                                    this.GroupFooterArea1,
                                    this.GroupFooterArea3,
                                    this.GroupFooterArea2,
                                    this.Area1,
                                    this.Area2,
                                    this.Area4,
                                    this.Area5,
                                    this.topMarginBand1,
                                    this.bottomMarginBand1});
            this.CalculatedFields.AddRange(new DevExpress.XtraReports.UI.CalculatedField[] {
                                    this.xSabatoChiuso,
                                    this.xSeggio});
            this.Margins = new System.Drawing.Printing.Margins(0, 0, 25, 25);
            this.PageHeight = 1169;
            this.PageWidth = 827;
            this.PaperKind = System.Drawing.Printing.PaperKind.A4;
            this.SnappingMode = DevExpress.XtraReports.UI.SnappingMode.SnapToGrid;
            this.Version = "22.1";
            ((System.ComponentModel.ISupportInitialize)(this)).EndInit();
        }
    }
}
