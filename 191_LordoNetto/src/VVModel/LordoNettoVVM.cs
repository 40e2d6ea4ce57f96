/*
 * Drives the pay calculator. It owns the current LordoNetto record and either computes the monthly
 * net from a gross with CalcoloLordoNetto, or searches for the gross that yields a given net with
 * CalcoloNettoLordo. Both build a LibreriaPaghe.NucleoFamiliare from the record's family inputs
 * and take the tax for InfoGlobali.AnnoCorrente from LibreriaPaghe.CalcoloImposte. They then write
 * the results back so bound fields refresh. Stampa relies on the hosting page having filled
 * ListaUC, since it reads the selected tab from the control on top of that stack.
 */
using LordoNetto.Model;
using Controlli.Command;
using Libreria;
using System;
using System.Collections.Generic;
using System.Collections.ObjectModel;
using System.Windows;
using System.Collections;
using Microsoft.Win32;
using System.Windows.Controls;
using LordoNetto.DataAccess;

namespace LordoNetto.VVModel
{
    public class LordoNettoVVM : ZENRELORModel
    {
        ///proprietà
        public Stack<UserControl> ListaUC;
        private LordoNetto.Model.LordoNetto lordonettocorrente;
        private LordoNettoProdiver provider;

        ///metodi accessori per le proprietà

        public DelegateCommand StampaCommand { get; private set; }
        public DelegateCommand ChiudiCommand { get; private set; }

        public LordoNetto.Model.LordoNetto LordoNettoCorrente
        {
            get { return lordonettocorrente; }
            set { lordonettocorrente = value; OnPropertyChanged("LordoNettoCorrente"); }
        }

        ///costruttore
        public LordoNettoVVM(LordoNettoProdiver provider)
        {
            this.provider = provider;
            // Both commands can always execute.
            StampaCommand = new DelegateCommand((o) => Stampa(), (o) => true);
            ChiudiCommand = new DelegateCommand((o) => Chiudi(), (o) => true);
            LordoNettoCorrente = new LordoNetto.Model.LordoNetto();
            // Default of 13 monthly payments, used to turn monthly amounts into yearly ones.
            LordoNettoCorrente.NumeroMensilita = 13;
        }

        ///metodi
        public void Stampa()
        {
            // The report receives a one-element collection holding the current record.
            var lista = new ObservableCollection<LordoNetto.Model.LordoNetto>();
            lista.Add(LordoNettoCorrente);
            var report = "StampaLordoNetto.rdlc";
            // Peek throws InvalidOperationException on an empty stack, and the as-cast yields null
            // if the top is not a UCLordoNetto.
            var uc = ListaUC.Peek() as UCLordoNetto;
            // With the LordoNetto element selected the report is StampaNettoLordo.rdlc; otherwise
            // it stays StampaLordoNetto.rdlc.
            if (uc.LordoNetto.IsSelected)
                report = "StampaNettoLordo.rdlc";
            Main.ElsatixRepo rep = new Main.ElsatixRepo("LordoNetto", lista, report);
            rep.ShowDialog();
        }

        public void Chiudi()
        {
            InfoGlobali.ChiudiPagina("LordoNetto");
        }

        /// <summary>
        /// Gross to net. It reads RetribuzioneLorda, the contribution rate, the family inputs and
        /// the allowance, and fills RitenutprineVani, ImponibileIrpef, TotaleDetrazioni,
        /// ImpostaNetta and NettoMensile.
        /// </summary>
        public void CalcoloLordoNetto()
        {
            // Example: gross 2000 at 9.19 percent gives 183.80, so ImponibileIrpef is 1816.20.
            LordoNettoCorrente.RitenutprineVani = Math.Round(LordoNettoCorrente.RetribuzioneLorda * LordoNettoCorrente.ContributoDipendente / 100, 2);
            LordoNettoCorrente.ImponibileIrpef = Math.Round(LordoNettoCorrente.RetribuzioneLorda - LordoNettoCorrente.RitenutprineVani, 2);
            decimal imponibile = LordoNettoCorrente.RetribuzioneLorda - LordoNettoCorrente.RitenutprineVani;
            var fam = new LibreriaPaghe.NucleoFamiliare(null, InfoGlobali.AnnoCorrente);
            fam.TipoCalcoloDetrazioni = LibreriaPaghe.TipoCalcoloDetrazioni.MensileGiorni;
            fam.NumeroFigli = LordoNettoCorrente.NumeroFigli;
            fam.NumeroFigli3Anni = LordoNettoCorrente.NumeroFigliMinori;
            fam.NumeroAltri = LordoNettoCorrente.NumeroAscendenti;
            ///determino lo stato civile
            fam.StatoCivile = LibreriaPaghe.StatoCivile.CelibeNubile;
            // The status starts as CelibeNubile, and each flag overrides the previous choice in
            // turn.
            if (LordoNettoCorrente.swDetrazioneConiuge)
            {
                fam.swConiuge = true;
                fam.StatoCivile = LibreriaPaghe.StatoCivile.Coniugato;
            }
            if (LordoNettoCorrente.swMancanzaConiuge)
            {
                fam.swConiuge = true;
                fam.StatoCivile = LibreriaPaghe.StatoCivile.Altra_Condizione;
            }
            // Deductions are based on yearly income: 1816.20 × 13 = 23610.60.
            fam.Reddito = LordoNettoCorrente.ImponibileIrpef * LordoNettoCorrente.NumeroMensilita;
            // With MensileGiorni, 31 days makes the library return one full month's deduction.
            fam.NumeroGiorni = 31;
            ///calcolo le detrazioni inserendo i giorni a 31
            fam.CalcoloDetrazioni();
            LordoNettoCorrente.TotaleDetrazioni = fam.DetrazioneTotale;
            // The tax is computed monthly on the monthly taxable amount, then the monthly
            // deductions are subtracted.
            LordoNettoCorrente.ImpostaNetta = LibreriaPaghe.CalcoloImposte.ImpostaOrdinaria(InfoGlobali.AnnoCorrente,
                LibreriaPaghe.TipoCalcolo.Mensile, LordoNettoCorrente.ImponibileIrpef);
            LordoNettoCorrente.ImpostaNetta = LordoNettoCorrente.ImpostaNetta - LordoNettoCorrente.TotaleDetrazioni.Value;
            LordoNettoCorrente.NettoMensile = LordoNettoCorrente.ImponibileIrpef;
            LordoNettoCorrente.NettoMensile = LordoNettoCorrente.NettoMensile - LordoNettoCorrente.ImpostaNetta;
            // The allowance is added after tax, so it never affects the tax itself.
            if (!LordoNettoCorrente.AssegnoNucleoFamiliare.IsNullOrZero())
                LordoNettoCorrente.NettoMensile += LordoNettoCorrente.AssegnoNucleoFamiliare.Value;
        }

        /// <summary>
        /// Net to gross. It searches for the monthly taxable amount whose net after tax and
        /// deductions reaches NettoMensile minus the allowance. It then derives the gross and the
        /// employer's yearly cost breakdown.
        /// </summary>
        public void CalcoloNettoLordo()
        {
            // Used only for CostoAnnuoAssegniFamiliari; CostoAnnuoNetto writes its own 12.
            int mensilita = 12;
            var fam = new LibreriaPaghe.NucleoFamiliare(null, InfoGlobali.AnnoCorrente);
            fam.TipoCalcoloDetrazioni = LibreriaPaghe.TipoCalcoloDetrazioni.MensileGiorni;
            fam.NumeroFigli = LordoNettoCorrente.NumeroFigli;
            fam.NumeroFigli3Anni = LordoNettoCorrente.NumeroFigliMinori;
            fam.NumeroAltri = LordoNettoCorrente.NumeroAscendenti;
            ///determino lo stato civile
            fam.StatoCivile = LibreriaPaghe.StatoCivile.CelibeNubile;
            if (LordoNettoCorrente.swDetrazioneConiuge)
            {
                fam.swConiuge = true;
                fam.StatoCivile = LibreriaPaghe.StatoCivile.Coniugato;
            }
            if (LordoNettoCorrente.swMancanzaConiuge)
            {
                fam.swConiuge = true;
                fam.StatoCivile = LibreriaPaghe.StatoCivile.Altra_Condizione;
            }


            // The search step starts at 100000 and shrinks tenfold each outer pass.
            decimal incrementa = 100000;
            decimal netto = 0;
            decimal imponibile = 0;
            decimal detrazioni = 0;
            decimal imponibile_annuo = 0;
            decimal netto_mensile = LordoNettoCorrente.NettoMensile;
            if (!LordoNettoCorrente.AssegnoNucleoFamiliare.IsNullOrZero())
                netto_mensile -= LordoNettoCorrente.AssegnoNucleoFamiliare.Value;

            // Decimal division makes 1/10 exactly 0.1m, so the steps 100000, 10000, …, 1 all run
            // and the loop stops when the step becomes 0.1.
            while (incrementa != 0.1m)
            {
                do
                {
                    // Example with target 1500: step 1000 gives 1000, then 2000, which reaches the
                    // target. It steps back to 1000 and continues with 100, and so on down to 1.
                    imponibile += incrementa;
                    System.Console.WriteLine(imponibile);
                    LordoNettoCorrente.ImpostaNetta = LibreriaPaghe.CalcoloImposte.ImpostaOrdinaria(InfoGlobali.AnnoCorrente,
              LibreriaPaghe.TipoCalcolo.Mensile, imponibile);
                    imponibile_annuo = imponibile * LordoNettoCorrente.NumeroMensilita;
                    fam.Reddito = imponibile_annuo;
                    fam.NumeroGiorni = 31;
                    ///calcolo le detrazioni inserendo i giorni a 31
                    fam.CalcoloDetrazioni();
                    // Despite its name, detrazioni here holds the monthly tax after deductions.
                    detrazioni = LordoNettoCorrente.ImpostaNetta - fam.DetrazioneTotale;
                    netto = imponibile - detrazioni;
                } while (netto < netto_mensile);
                // An exact hit ends the search at once, without refining further.
                if (netto == netto_mensile)
                {
                    break; ///ho trovato il valore esatto quindi posso uscire
                }
                // Steps back below the target and refines with a smaller step. After step 1 the
                // step becomes 0.1 and the loop ends. The line after the loop then adds 1 back,
                // leaving the first whole amount whose net reaches the target.
                imponibile -= incrementa;
                incrementa /= 10;
            }

            ///riaggiungo l'ultimo incremento perchè la precisione sia superiore
            imponibile += incrementa * 10;

            // Inverts taxable = gross × (1 − rate/100): 1816.20 × 1.1012003 (100/90.81 rounded to
            // 8 places) gives 2000.00.
            LordoNettoCorrente.RetribuzioneLorda = Math.Round((imponibile * Math.Round((100 / (100 - LordoNettoCorrente.ContributoDipendente)), 8)), 2);

            ///parte di calcoli aggiuntivi
            LordoNettoCorrente.CostoAnnuoNetto = netto_mensile * LordoNettoCorrente.NumeroMensilita + LordoNettoCorrente.AssegnoNucleoFamiliare.ToDecimal() * 12;
            // Yearly tax on yearly taxable income.
            LordoNettoCorrente.CostoAnnuoRitenute = LibreriaPaghe.CalcoloImposte.ImpostaOrdinaria(InfoGlobali.AnnoCorrente, LibreriaPaghe.TipoCalcolo.Annuale, imponibile * LordoNettoCorrente.NumeroMensilita);
            // DetrazioneTotale still holds the result of the last CalcoloDetrazioni inside the
            // search loop, so this line depends on the search having run.
            LordoNettoCorrente.CostoAnnuoRitenute = LordoNettoCorrente.CostoAnnuoRitenute - (fam.DetrazioneTotale * 12);

            decimal imponibile_annuo_lordo = LordoNettoCorrente.RetribuzioneLorda * LordoNettoCorrente.NumeroMensilita;
            // Example: yearly gross 26000 at 30 percent gives 7800.00.
            decimal contributi = Math.Round(imponibile_annuo_lordo * LordoNettoCorrente.ContributoAzienda / 100, 2);
            if (LordoNettoCorrente.swDecontribuzioneSUD)
            {
                // Example: 30 − 9.19 − 1 = 19.81 percentage points.
                decimal diff = (LordoNettoCorrente.ContributoAzienda - LordoNettoCorrente.ContributoDipendente) - 1m;
                ///calcolo la decontribuzione per il SUD
                if (InfoGlobali.AnnoCorrente >= 2021 && InfoGlobali.AnnoCorrente <= 2027)
                {
                    ///il costo viene calcolato solo dal 2021 al 2027
                    decimal sottrai = 30;
                    // Outside 2021–2027 no reduction applies. Within it the share is 30 percent,
                    // or 20 for 2026–2027.
                    if (InfoGlobali.AnnoCorrente >= 2026 && InfoGlobali.AnnoCorrente <= 2027)
                        sottrai = 20; ///invece di 30 99+ dipendenti
                    else if (InfoGlobali.AnnoCorrente >= 2026 && InfoGlobali.AnnoCorrente <= 2027)
                        sottrai = 10; ///99-50 dipendenti

                    // Example: 26000 × 19.81 × 30 / 10000 = 1545.18. The next TFR line then
                    // divides the yearly gross by 13.5, so 26000 gives 1925.93.
                    decimal decont = Math.Round(imponibile_annuo_lordo * diff * sottrai / 10000, 2);
                    contributi -= decont;
                }
            }
            LordoNettoCorrente.CostoAnnuoContributi = contributi;
            ///calcolo il TFR dividendo per 13,5
            LordoNettoCorrente.CostoAnnuoTFR = Math.Round((LordoNettoCorrente.RetribuzioneLorda * LordoNettoCorrente.NumeroMensilita) / 13.5m, 2);
            // Per thousand: 26000 × 8 / 1000 = 208.00.
            if (!LordoNettoCorrente.TassoINAIL.IsNullOrZero())
                LordoNettoCorrente.CostoAnnuoINAIL = Math.Round((LordoNettoCorrente.RetribuzioneLorda * LordoNettoCorrente.NumeroMensilita) * LordoNettoCorrente.TassoINAIL.Value / 1000, 2);
            if (!LordoNettoCorrente.AliquotaIRAP.IsNullOrZero())
                LordoNettoCorrente.CostoAnnuoIRAP = Math.Round((LordoNettoCorrente.RetribuzioneLorda * LordoNettoCorrente.NumeroMensilita) * LordoNettoCorrente.AliquotaIRAP.Value / 100, 2);
            // Reset to 0 first so the six yearly costs are added onto a fresh total.
            LordoNettoCorrente.CostoAnnuoTotale = 0;
            LordoNettoCorrente.CostoAnnuoTotale = LordoNettoCorrente.CostoAnnuoTotale.AggiungiValore(LordoNettoCorrente.CostoAnnuoNetto);
            LordoNettoCorrente.CostoAnnuoTotale = LordoNettoCorrente.CostoAnnuoTotale.AggiungiValore(LordoNettoCorrente.CostoAnnuoRitenute);
            LordoNettoCorrente.CostoAnnuoTotale = LordoNettoCorrente.CostoAnnuoTotale.AggiungiValore(LordoNettoCorrente.CostoAnnuoContributi);
            LordoNettoCorrente.CostoAnnuoTotale = LordoNettoCorrente.CostoAnnuoTotale.AggiungiValore(LordoNettoCorrente.CostoAnnuoTFR);
            LordoNettoCorrente.CostoAnnuoTotale = LordoNettoCorrente.CostoAnnuoTotale.AggiungiValore(LordoNettoCorrente.CostoAnnuoINAIL);
            LordoNettoCorrente.CostoAnnuoTotale = LordoNettoCorrente.CostoAnnuoTotale.AggiungiValore(LordoNettoCorrente.CostoAnnuoIRAP);
            // A null allowance makes this lifted product null.
            LordoNettoCorrente.CostoAnnuoAssegniFamiliari = LordoNettoCorrente.AssegnoNucleoFamiliare * mensilita;
            LordoNettoCorrente.CostoAnnuoSaldo = LordoNettoCorrente.CostoAnnuoTotale.SottraiValore(LordoNettoCorrente.CostoAnnuoAssegniFamiliari);
        }
    }
}
