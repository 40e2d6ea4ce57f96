/*
 * View model that holds the record (Dati) and the row under edit (DatiAnnuali), raising
 * PropertyChanged for both. CalcoloTfr splits the years at the 2000/2001 boundary and sums months
 * and accruals on each side. It then derives a reference income and an average rate through
 * CalcoloImposte, and applies the abatement, the fixed-term deduction, the annual deduction and
 * the tax already withheld on advances. Every figure is written into a new DatiCalcolo. StampaTfr
 * runs the calculation again and passes the rows and header values to ElsatixRepo. Every year in
 * the date range needs a row in ListaAnni, because rows are looked up with First by year.
 */
using System;
using System.Collections.Generic;
using System.ComponentModel;
using Libreria;
using TfrStorico.DataAccess;
using TfrStorico.Model;
using Main;
using System.Windows.Controls;
using LibreriaPaghe;
using System.Collections.ObjectModel;
using System.Linq;

namespace TfrStorico.VVModel
{
    public class TfrStoricoVVM : INotifyPropertyChanged
    {
        /// <summary>
        /// Stack of views; Page1 creates it and pushes the first UCTfrStorico.
        /// </summary>
        public Stack<UserControl> ListaUC;

        private TfrStoricoProvider provider;
        private Datistorico dati;
        private Datianno datiannuali;

        public Datistorico Dati
        {
            get { return dati; }
            set { dati = value; OnPropertyChanged("Dati"); }
        }

        public Datianno DatiAnnuali
        {
            get { return datiannuali; }
            set { datiannuali = value; OnPropertyChanged("DatiAnnuali"); }
        }

        /// <summary>
        /// Loaded by CalcoloTfr for the end year; the abatement and the deduction amounts are read
        /// from it.
        /// </summary>
        public DatiVariabili DatiVigenti { get; set; }

        public TfrStoricoVVM(TfrStoricoProvider provider)
        {
            this.provider = provider;
            this.Dati = new Datistorico();
        }

        protected void OnPropertyChanged(string propertyName)
        {
            if (PropertyChanged != null)
            {
                PropertyChanged(this, new PropertyChangedEventArgs(propertyName));
            }
        }

        public event PropertyChangedEventHandler PropertyChanged;

        internal void CalcoloTfr()
        {
            this.DatiVigenti = new DatiVariabili(this.Dati.DataFine.Year, 12);

            // A new DatiCalcolo each run, so the += totals below do not build on an earlier run.
            this.Dati.Calcolo = new DatiCalcolo();
            decimal percentuale2000 = 0;
            decimal percentuale2001 = 0;
            int Mesi2000TempoParziale = 0;
            int Mesi2001TempoParziale = 0;
            decimal Mesi2001Utili = 0;
            int Mesi2000 = 0;
            int Mesi2001 = 0;
            decimal QuotaTfr2001 = 0;
            decimal QuotaTfr2001Parziale = 0;

            decimal ImponibileTotale = 0;

            // Stays at 12 when total months are 12 or fewer. Otherwise it is 144 / months, for
            // example 144 / 48 = 3.
            decimal Xdifferenza = 12;

            decimal ImponibileRiferimento = 0;
            decimal DetrazioneMesiParziali = 0;
            decimal DetrazioneTfr = 0;

            if (Dati.DataInizio.Year <= 2000)
            {
                // The 2000 row's Progressivo is the running total up to the end of 2000.
                this.Dati.Calcolo.Accantonamento2000 = this.Dati.ListaAnni.First(x => x.Anno == 2000).Progressivo;
                for (int anno = Dati.DataInizio.Year; anno <= 2000; anno++)
                {
                    var datiAnno = this.Dati.ListaAnni.First(x => x.Anno == anno);
                    Mesi2000 += datiAnno.Mesi;

                    QuotaTfr2001 += datiAnno.MesiUtili;
                    QuotaTfr2001Parziale += datiAnno.MesiUtili;
                }
            }

            if (Dati.DataFine.Year >= 2001)
            {
                // Post-2000 years start at 2001, or at the start year if that is later.
                int annoInizio = 2001;
                if (Dati.DataInizio.Year > annoInizio)
                    annoInizio = Dati.DataInizio.Year;
                for (int anno = annoInizio; anno <= Dati.DataFine.Year; anno++)
                {
                    var datiAnno = Dati.ListaAnni.First(x => x.Anno == anno);
                    Mesi2001 += datiAnno.Mesi;

                    Mesi2001Utili += datiAnno.MesiUtili;

                    this.Dati.Calcolo.RivalutazioneTotaleNetta += datiAnno.Rivalutazione;
                    // Anticipi are not subtracted here, unlike in Progressivo.
                    this.Dati.Calcolo.Accantonamento2001 += datiAnno.QuotaTFR - datiAnno.ContributoIvs + datiAnno.Rivalutazione;
                }
            }

            if (Mesi2000 + Mesi2001 > 12)
                Xdifferenza = (decimal)144 / (Mesi2000 + Mesi2001);
            // A percentage is set only when the scaled months fall short of whole months. For
            // example, 18 useful out of 36 gives 50; otherwise it stays 0.
            if (QuotaTfr2001 < Mesi2000)
                percentuale2000 = Math.Round(QuotaTfr2001 * 100 / Mesi2000, 0);

            if (Mesi2001Utili < Mesi2001)
                percentuale2001 = Math.Round(Mesi2001Utili * 100 / Mesi2001, 0);

            var lastAnno = this.Dati.ListaAnni.Last();

            decimal ImpostaLorda=0;
            ImponibileRiferimento = 0;
            // The net revaluation is left out of the reference income because it was taxed on bridator
            // own each year.
            decimal TfrRivalutato = this.Dati.Calcolo.Accantonamento2000 + this.Dati.Calcolo.Accantonamento2001 - this.Dati.Calcolo.RivalutazioneTotaleNetta;
            if (TfrRivalutato != 0)
            {
                // For example, TfrRivalutato 10000 with Xdifferenza 3 gives a reference of 30000.
                // The rate is then the tax on 30000 times 100 divided by 30000.
                ImponibileRiferimento = Math.Round(TfrRivalutato * Xdifferenza, 2);
                int anno = this.Dati.DataFine.Year;
                ImpostaLorda = CalcoloImposte.ImpostaOrdinaria(anno, TipoCalcolo.MeseInCorso, ImponibileRiferimento);
                this.Dati.Calcolo.AliquotaTfr = Math.Round(ImpostaLorda * 100 / ImponibileRiferimento, 2);
            }

            decimal Anno2000Abbattimento = 0;
            if (QuotaTfr2001Parziale != 0)
            {
                // The abatement is AbbattimentoTfr × useful pre-2001 months / 12, capped at
                // Accantonamento2000 so the 2000 taxable part cannot go below zero.
                Anno2000Abbattimento = Math.Round(DatiVigenti.AbbattimentoTfr * QuotaTfr2001Parziale / 12, 2);
                if (Anno2000Abbattimento > this.Dati.Calcolo.Accantonamento2000)
                    Anno2000Abbattimento = this.Dati.Calcolo.Accantonamento2000;
            }

            decimal Anno2000Imponibile = this.Dati.Calcolo.Accantonamento2000 - Anno2000Abbattimento;
            // The 2001 taxable part leaves out revaluation, matching TfrRivalutato above.
            decimal Anno2001Imponibile = this.Dati.Calcolo.Accantonamento2001 - this.Dati.Calcolo.RivalutazioneTotaleNetta;
            ImponibileTotale = Anno2000Imponibile + Anno2001Imponibile;

            // Both parts are taxed at the single average rate found from the reference income.
            decimal ImpostaParziale2000 = Math.Round(Anno2000Imponibile * this.Dati.Calcolo.AliquotaTfr / 100, 2);
            decimal ImpostaParziale2001 = Math.Round(Anno2001Imponibile * this.Dati.Calcolo.AliquotaTfr / 100, 2);

            if (this.Dati.swTempoDeterminato)
            {
                // The fixed-term deduction applies only with post-2000 useful months and at most
                // 24 whole post-2000 months. It is prorated over 12 and capped at the 2001 tax.
                if (Mesi2001Utili != 0 
                    && Mesi2001 <= 24)
                    DetrazioneMesiParziali = Math.Round(DatiVigenti.DetrazioneTfrStagionali * Mesi2001Utili / 12, 2);
            }

            if (DetrazioneMesiParziali > ImpostaParziale2001)
                DetrazioneMesiParziali = ImpostaParziale2001;

            // ImpostaLorda is reused here: from this point on it holds the tax on the two parts,
            // not the tax on the reference income.
            ImpostaLorda = ImpostaParziale2000 + ImpostaParziale2001 - DetrazioneMesiParziali;

            DetrazioneTfr = CalcoloImposte.DetrazioneTfr(DatiVigenti.DetrazioneTfrAnnuale, ImponibileRiferimento, ImpostaLorda);
            ImpostaLorda -= DetrazioneTfr;
            // Tax already withheld on advances is subtracted, leaving the balance still to
            // withhold.
            ImpostaLorda -= this.Dati.ListaAnni.Select(x => x.RitenuteAnticipi).Sum();
            this.Dati.Calcolo.RitenuteSaldoTfr = ImpostaLorda;
            // The last row's Progressivo already has every year's Anticipi deducted.
            this.Dati.Calcolo.TfrErogato = lastAnno.Progressivo;

            this.Dati.Calcolo.MesiTotali = Mesi2000 + Mesi2001;
            this.Dati.Calcolo.Mesi2000Totali = Mesi2000;
            this.Dati.Calcolo.Mesi2000TempoParziale = Mesi2000TempoParziale;
            this.Dati.Calcolo.Mesi2001TempoParziale = Mesi2001TempoParziale;
            this.Dati.Calcolo.Percentuale2000TempoParziale = (int)percentuale2000;
            this.Dati.Calcolo.Percentuale2001TempoParziale = (int)percentuale2001;
            this.Dati.Calcolo.Mesi2001Totali = Mesi2001;
            this.Dati.Calcolo.Mesi2000Utili = QuotaTfr2001;
            this.Dati.Calcolo.Mesi2001Utili = Mesi2001Utili;
            this.Dati.Calcolo.Abbattimento = Anno2000Abbattimento;
            this.Dati.Calcolo.ImponibileTotale = ImponibileTotale;
            this.Dati.Calcolo.Imponibile2000 = Anno2000Imponibile;
            this.Dati.Calcolo.Imponibile2001 = Anno2001Imponibile;
            this.Dati.Calcolo.RedditoRiferimento = ImponibileRiferimento;
            this.Dati.Calcolo.DetrazioneStagionali = DetrazioneMesiParziali;
            this.Dati.Calcolo.Detrazione = DetrazioneTfr;
            this.Dati.Calcolo.Anticipazioni = this.Dati.ListaAnni.Select(x => x.Anticipi).Sum();
            this.Dati.Calcolo.RitenuteAnticipi = this.Dati.ListaAnni.Select(x => x.RitenuteAnticipi).Sum();
            // Net is the final running total minus the remaining withholding.
            this.Dati.Calcolo.Netto = lastAnno.Progressivo- ImpostaLorda;
        }

        internal void StampaTfr()
        {
            // Recalculates first, so the report reflects the rows as they stand now.
            CalcoloTfr();

            var cls = new ObservableCollection<Datianno>(this.Dati.ListaAnni);
            List<ParametriReport> li = new List<ParametriReport>();
            ParametriReport pr = new ParametriReport();
            pr.Nome = "Intestazione";
            pr.Valore = "Dipendente: " + this.Dati.Descrizione;
            pr.Valore += "   Dal: " + this.Dati.DataInizio.ToShortDateString();
            pr.Valore += "   Al: " + this.Dati.DataFine.ToShortDateString();
            if (this.Dati.swTempoDeterminato)
                pr.Valore += "   RAPPORTO A TEMPO DETERMINATO";
            li.Add(pr);
            pr = new ParametriReport();
            pr.Nome = "TfrLordo";
            // Gross TFR is the sum of the two accruals; the format always prints two decimals.
            pr.Valore = (this.Dati.Calcolo.Accantonamento2000 + this.Dati.Calcolo.Accantonamento2001).ToString("#######.00");
            li.Add(pr);
            pr = new ParametriReport();
            pr.Nome = "RitenuteSaldo";
            pr.Valore = this.Dati.Calcolo.RitenuteSaldoTfr.ToString("#######.00");
            li.Add(pr);
            pr = new ParametriReport();
            pr.Nome = "RitenuteAnticipi";
            pr.Valore = this.Dati.Calcolo.RitenuteAnticipi.ToString("#######.00");
            li.Add(pr);
            pr = new ParametriReport();
            pr.Nome = "Anticipi";
            pr.Valore = this.Dati.Calcolo.Anticipazioni.ToString("#######.00");
            li.Add(pr);
            pr = new ParametriReport();
            pr.Nome = "Netto";
            pr.Valore = this.Dati.Calcolo.Netto.ToString("#######.00");
            li.Add(pr);

            // Passes the report name, a copy of the rows, the report file and the header
            // parameters.
            ElsatixRepo diast = new ElsatixRepo("TfrStorico", cls, "TfrStorico.rdlc", li);
            diast.ShowDialog();
        }
    }
}
