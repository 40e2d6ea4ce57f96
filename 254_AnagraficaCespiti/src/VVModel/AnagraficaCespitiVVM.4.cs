/*
 * Maintains the fixed-asset (cespiti) screen's movement editing, totals calculation and list
 * printing. CalcoloTotali folds one asset's movements into a fresh TotaliCespite held in the
 * shared TotaliCespiti field. SelezioneCespiti calls it for each asset, keeps the result on the
 * asset, and filters assets into ElencoCespiti. ElencoStampa uses that selection to build report
 * rows. StampaElenco and CalcoloCespiti reset their options, collect the voci that are in use,
 * open their pages and disable Pannello. CalcoloQuote runs InizioCalcoloQuote on a
 * BackgroundWorker after the user confirms.
 */
using AnagraficaCespiti.DataAccess;
using AnagraficaCespiti.Model;
using Controlli;
using GestioneAnagrafica;
using GestioneAnagrafica.Model;
using Libreria;
using Main;
using System;
using System.Collections.Generic;
using System.Collections.ObjectModel;
using System.ComponentModel;
using System.Linq;
using System.Windows;
using System.Windows.Controls;
using static System.Collections.Specialized.BitVector32;
using static System.Net.Mime.MediaTypeNames;

namespace AnagraficaCespiti.VVModel
{
    public partial class AnagraficaCespitiVVM : INotifyPropertyChanged
    {
        /// <summary>
        /// Fills in a default description for the current movement's type. A user-typed description
        /// is kept while the type stays the same, and replaced when the type differs from the one
        /// seen on the previous call. Example: after a call on "AC", a call on "AC" keeps an edited
        /// text, but switching to "VE" sets "Vendita Bene".
        /// </summary>
        internal void DescrizioneMovimento()
        {
            switch (CespiteMovimentoCorrente.TipoMovimento)
            {
                case "AC":
                    if (String.IsNullOrEmpty(CespiteMovimentoCorrente.Descrizione) || CespiteMovimentoCorrente.TipoMovimento != TipoPrecedente)
                        CespiteMovimentoCorrente.Descrizione = "Acquisto Bene";
                    break;
                case "RI":
                    if (String.IsNullOrEmpty(CespiteMovimentoCorrente.Descrizione) || CespiteMovimentoCorrente.TipoMovimento != TipoPrecedente)
                        CespiteMovimentoCorrente.Descrizione = "Rivalutazione Bene";
                    break;
                case "SV":
                    if (String.IsNullOrEmpty(CespiteMovimentoCorrente.Descrizione) || CespiteMovimentoCorrente.TipoMovimento != TipoPrecedente)
                        CespiteMovimentoCorrente.Descrizione = "Svalutazione Bene";
                    break;
                case "PR":
                    if (String.IsNullOrEmpty(CespiteMovimentoCorrente.Descrizione) || CespiteMovimentoCorrente.TipoMovimento != TipoPrecedente)
                        CespiteMovimentoCorrente.Descrizione = "Plusvalenza reinvestita";
                    break;
                case "SI":
                    if (String.IsNullOrEmpty(CespiteMovimentoCorrente.Descrizione) || CespiteMovimentoCorrente.TipoMovimento != TipoPrecedente)
                        CespiteMovimentoCorrente.Descrizione = "Spesa incrementativa";
                    break;
                case "NC":
                    if (String.IsNullOrEmpty(CespiteMovimentoCorrente.Descrizione) || CespiteMovimentoCorrente.TipoMovimento != TipoPrecedente)
                        CespiteMovimentoCorrente.Descrizione = "Nota credito";
                    break;
                case "ND":
                    if (String.IsNullOrEmpty(CespiteMovimentoCorrente.Descrizione) || CespiteMovimentoCorrente.TipoMovimento != TipoPrecedente)
                        CespiteMovimentoCorrente.Descrizione = "Quota non deducibile";
                    break;
                case "FO":
                    if (String.IsNullOrEmpty(CespiteMovimentoCorrente.Descrizione) || CespiteMovimentoCorrente.TipoMovimento != TipoPrecedente)
                        CespiteMovimentoCorrente.Descrizione = "Fondo ordinario";
                    break;
                case "FA":
                    if (String.IsNullOrEmpty(CespiteMovimentoCorrente.Descrizione) || CespiteMovimentoCorrente.TipoMovimento != TipoPrecedente)
                        CespiteMovimentoCorrente.Descrizione = "Fondo anticipato";
                    break;
                case "VE":
                    if (String.IsNullOrEmpty(CespiteMovimentoCorrente.Descrizione) || CespiteMovimentoCorrente.TipoMovimento != TipoPrecedente)
                        CespiteMovimentoCorrente.Descrizione = "Vendita Bene";
                    break;
                case "PE":
                    if (String.IsNullOrEmpty(CespiteMovimentoCorrente.Descrizione) || CespiteMovimentoCorrente.TipoMovimento != TipoPrecedente)
                        CespiteMovimentoCorrente.Descrizione = "Alienazione Bene";
                    break;
                case "MV":
                    if (String.IsNullOrEmpty(CespiteMovimentoCorrente.Descrizione) || CespiteMovimentoCorrente.TipoMovimento != TipoPrecedente)
                        CespiteMovimentoCorrente.Descrizione = "Minusvalenza Bene";
                    break;
                case "PV":
                    if (String.IsNullOrEmpty(CespiteMovimentoCorrente.Descrizione) || CespiteMovimentoCorrente.TipoMovimento != TipoPrecedente)
                        CespiteMovimentoCorrente.Descrizione = "Plusvalenza Bene";
                    break;
            }
            // Recorded on every call, including unknown types, so the next call can tell whether
            // the type changed.
            TipoPrecedente = CespiteMovimentoCorrente.TipoMovimento;
        }

        /// <summary>
        /// Has no effect on movements with swRegistro set to true.
        /// </summary>
        internal void FondoManuale()
        {
            if (CespiteMovimentoCorrente.swRegistro != true)
            {
                if (CespiteMovimentoCorrente.swAliquotaManuale == true)
                {
                    // With a manual rate the field is left to the user, and focus moves to the
                    // rate box.
                    swAliquota = true;
                    UCACFO.txtAliquota.Focus();
                }
                else
                {
                    swAliquota = false;
                    // Takes the rate from the voce's coefficient with the highest Anno not after
                    // the movement's year. Example: with coefficients for 2015 and 2020, a 2022
                    // movement gets the 2020 rate. First throws if the voce is missing or if no
                    // coefficient qualifies.
                    CespiteMovimentoCorrente.Aliquota = ListaCespitiVoci.First(x => x.Id == CespiteCorrente.IdVoce).ListaCoefficienti.
                        Where(x => x.Anno <= CespiteMovimentoCorrente.DataMovimento.Year).OrderByDescending(x => x.Anno).First().Aliquota;
                }
            }
        }

        /// <summary>
        /// Builds totals for one asset into a new TotaliCespiti object. datafino limits most
        /// movement types and datacalcolo limits only "SI"; a null date means no limit. The list is
        /// walked in its stored order.
        /// </summary>
        internal void CalcoloTotali(DateTime? datafino, DateTime? datacalcolo, Cespitianagrafica cespite)
        {
            // A new object on each call lets callers keep the previous result, as SelezioneCespiti
            // does, without later calls overwriting it.
            TotaliCespiti = new TotaliCespite();
            foreach (Cespitimovimenti item in cespite.ListaMovimenti)
            {
                if (datafino == null || item.DataMovimento <= datafino)
                {
                    switch (item.TipoMovimento)
                    {
                        case "AC":
                            // The land value is subtracted unless it is flagged as included.
                            // Example: 10000 with ValoreTerreno 2000 and no flag adds 8000.
                            decimal valore = item.ValoreMovimento;
                            if (item.swValoreTerrenoIncluso != true)
                                valore -= item.ValoreTerreno.ToDecimal();
                            TotaliCespiti.Acquisto += valore;
                            // Each "AC" overwrites both dates, so the last acquisition in list
                            // order wins. A set DataInizioUtilizzo on that movement replaces the
                            // start-of-use date.
                            TotaliCespiti.DataAcquisto = item.DataMovimento;
                            TotaliCespiti.DataInizioUtilizzo = item.DataMovimento;
                            if (!item.DataInizioUtilizzo.IsNullOrZero())
                                TotaliCespiti.DataInizioUtilizzo = item.DataInizioUtilizzo.Value;
                            TotaliCespiti.ValoreLordo += valore;
                            break;
                        case "RI":
                            TotaliCespiti.Rivalutazioni += item.ValoreMovimento;
                            TotaliCespiti.ValoreLordo += item.ValoreMovimento;
                            break;
                        case "SV":
                            TotaliCespiti.Svalutazioni += item.ValoreMovimento;
                            TotaliCespiti.ValoreLordo -= item.ValoreMovimento;
                            break;
                        case "PR":
                            TotaliCespiti.PlusvalenzeReinvestite += item.ValoreMovimento;
                            TotaliCespiti.ValoreLordo -= item.ValoreMovimento;
                            break;
                        case "NC":
                            TotaliCespiti.NoteCredito += item.ValoreMovimento;
                            TotaliCespiti.ValoreLordo -= item.ValoreMovimento;
                            break;
                        case "FO":
                            TotaliCespiti.FondoOrdinario += item.ValoreMovimento;
                            // During the loop ValoreNetto gathers only the fund and disposal
                            // amounts, with their sign. The gross value is added after the loop.
                            TotaliCespiti.ValoreNetto -= item.ValoreMovimento;
                            // Only registered movements advance AnnoUltimoAmmortamento, and only
                            // to a later year.
                            if (item.swRegistro == true && item.DataMovimento.Year > TotaliCespiti.AnnoUltimoAmmortamento)
                            {
                                TotaliCespiti.AnnoUltimoAmmortamento = item.DataMovimento.Year;
                            }
                            break;
                        case "FA":
                            TotaliCespiti.FondoAnticipato += item.ValoreMovimento;
                            TotaliCespiti.ValoreNetto -= item.ValoreMovimento;
                            if (item.swRegistro == true && item.DataMovimento.Year > TotaliCespiti.AnnoUltimoAmmortamento)
                            {
                                TotaliCespiti.AnnoUltimoAmmortamento = item.DataMovimento.Year;
                            }
                            break;
                        case "ND":
                            TotaliCespiti.NonDeducibile += item.ValoreMovimento;
                            TotaliCespiti.ValoreNetto -= item.ValoreMovimento;
                            break;
                        case "VE":
                            TotaliCespiti.Vendite += item.ValoreMovimento;
                            TotaliCespiti.ValoreNetto -= item.ValoreMovimento;
                            // Registered partial sales ("VE" and "PE" with swVenditaParziale) do
                            // not move the last depreciation year.
                            if (item.swRegistro == true && item.swVenditaParziale != true && item.DataMovimento.Year > TotaliCespiti.AnnoUltimoAmmortamento)
                            {
                                TotaliCespiti.AnnoUltimoAmmortamento = item.DataMovimento.Year;
                            }
                            break;
                        case "PE":
                            TotaliCespiti.Perdite += item.ValoreMovimento;
                            TotaliCespiti.ValoreNetto -= item.ValoreMovimento;
                            if (item.swRegistro == true && item.swVenditaParziale != true && item.DataMovimento.Year > TotaliCespiti.AnnoUltimoAmmortamento)
                            {
                                TotaliCespiti.AnnoUltimoAmmortamento = item.DataMovimento.Year;
                            }
                            break;
                        case "MV":
                            TotaliCespiti.Minusvalenze += item.ValoreMovimento;
                            TotaliCespiti.ValoreNetto -= item.ValoreMovimento;
                            if (item.swRegistro == true && item.DataMovimento.Year > TotaliCespiti.AnnoUltimoAmmortamento)
                            {
                                TotaliCespiti.AnnoUltimoAmmortamento = item.DataMovimento.Year;
                            }
                            break;
                        case "PV":
                            TotaliCespiti.Plusvalenze += item.ValoreMovimento;
                            TotaliCespiti.ValoreNetto += item.ValoreMovimento;
                            if (item.swRegistro == true && item.DataMovimento.Year > TotaliCespiti.AnnoUltimoAmmortamento)
                            {
                                TotaliCespiti.AnnoUltimoAmmortamento = item.DataMovimento.Year;
                            }
                            break;
                    }
                }
                // Incremental expenses use their own cutoff date instead of datafino.
                if (datacalcolo == null || item.DataMovimento <= datacalcolo)
                {
                    switch (item.TipoMovimento)
                    {
                        case "SI":
                            TotaliCespiti.SpeseIncrementative += item.ValoreMovimento;
                            TotaliCespiti.ValoreLordo += item.ValoreMovimento;
                            break;
                    }
                }
            }
            // Combines gross value and accumulated deductions. Example: an acquisition of 8000 and
            // an "FO" of 1600 give 8000 + (-1600) = 6400.
            TotaliCespiti.ValoreNetto = TotaliCespiti.ValoreLordo + TotaliCespiti.ValoreNetto;
            TotaliCespiti.TipoBene = "I";
            // TipoBene is "M" for these four TipoCespite codes and "I" for every other code.
            if (cespite.TipoCespite == "RI" || cespite.TipoCespite == "MB" || cespite.TipoCespite == "MA" || cespite.TipoCespite == "BU")
                TotaliCespiti.TipoBene = "M";
            TotaliCespiti.DataAcquistoAlienazione = TotaliCespiti.DataAcquisto;
            if (cespite.TipoCespite == "MA")
                TotaliCespiti.DataAcquistoAlienazione = TotaliCespiti.DataInizioUtilizzo;
            // Applied after the "MA" rule, so assets other than "RI" acquired after TestoUnico
            // also take the start-of-use date.
            if (TotaliCespiti.DataAcquistoAlienazione > TestoUnico && cespite.TipoCespite != "RI")
                TotaliCespiti.DataAcquistoAlienazione = TotaliCespiti.DataInizioUtilizzo;
            TotaliCespiti.PercentualeAliquota = 1;
            // Becomes 2 only when no registered depreciation year was found, the acquisition is
            // after TestoUnico, and the asset is of type "M".
            if (TotaliCespiti.AnnoUltimoAmmortamento == 0 && TotaliCespiti.DataAcquisto > TestoUnico && TotaliCespiti.TipoBene=="M")
                TotaliCespiti.PercentualeAliquota = 2;
            Cespitivoci cespitevoce = ListaCespitiVoci.First(x => x.Id == cespite.IdVoce);
            // Resets the value to 1 for calculation year 2008 when the voce's Riduzione502008 flag
            // is not true. This overrides the rule above.
            if (AnnoCalcolo == 2008 && cespitevoce.Riduzione502008 != true )
                TotaliCespiti.PercentualeAliquota = 1;
        }

        /// <summary>
        /// Asks for a new amount, starting from the current one, and saves it through the provider.
        /// LeggiMovimenti then reloads the movements so the list shows the stored value.
        /// </summary>
        internal void ModificaImportoFondo()
        {
            decimal valore = CespiteMovimentoCorrente.ValoreMovimento;
            valore = LibreriaMagazzino.VarieMagazzino.InputDecimali("Imposta importo", valore, 2, 8).Value;
            CespiteMovimentoCorrente.ValoreMovimento = valore;
            provider.AggiornaCespiteMovimento(CespiteMovimentoCorrente);
            LeggiMovimenti();
        }


        /// <summary>
        /// Resets the print options to their defaults: no year filter, no sold-asset filter, unused
        /// assets excluded ("E"), no page break per voce, and depreciated assets included.
        /// </summary>
        internal void StampaElenco()
        {
            AnnoAcquistoStampa = null;
            BeniVendutiStampa = null;
            BeniNonUtilizzatiStampa = "E";
            SaltoPaginaVoceStampa = false;
            swNoStampaAmmortizzati = false;
            ListaVociStampa = new ObservableCollection<Cespitigruppi>();
            foreach (Cespitianagrafica item in ListaCespiti)
            {
                // Adds each voce used by at least one asset once. First throws if a voce has no
                // entry in ListaCespitiGruppiVoci.
                if (ListaVociStampa.FirstOrDefault(x => x.IdVoce == item.IdVoce) == null)
                    ListaVociStampa.Add(ListaCespitiGruppiVoci.First(x => x.IdVoce == item.IdVoce));
            }
            InfoPage.VediPage<UCAnagraficaCespitiStampa>(ListaUC, this);
            Pannello.IsEnabled = false;
        }

        /// <summary>
        /// Selects the assets and turns each one's stored totals into a report row. The report is
        /// then shown with company details passed as parameters.
        /// </summary>
        internal void ElencoStampa()
        {
            // The same year value is used both for the acquisition-year filter and for the totals
            // cutoff of 31 December. A null year gives no filter and totals over all movements.
            SelezioneCespiti(AnnoAcquistoStampa, AnnoAcquistoStampa, BeniVendutiStampa, BeniNonUtilizzatiStampa, IdVoceStampa,swNoStampaAmmortizzati);
            ObservableCollection<StampaElenco> risultato = new ObservableCollection<StampaElenco>();
            foreach (Cespitianagrafica cespite in ElencoCespiti)
            {
                StampaElenco elemento = new StampaElenco();
                elemento.Codice = cespite.CodiceCespite;
                elemento.Descrizione= cespite.Descrizione;
                elemento.Voce= ListaCespitiVoci.First(x=>x.Id==cespite.IdVoce).Codice;
                elemento.AnnoAcquisto = cespite.TotaliCespite.DataAcquisto.Year;
                elemento.Acquisto= cespite.TotaliCespite.Acquisto;
                elemento.DataAcquisto = cespite.TotaliCespite.DataAcquisto;
                elemento.DataInizioUtilizzo = cespite.TotaliCespite.DataInizioUtilizzo;
                elemento.AnnoUltimoAmmortamento = cespite.TotaliCespite.AnnoUltimoAmmortamento;
                elemento.Rivalutazioni = cespite.TotaliCespite.Rivalutazioni;
                elemento.Svalutazioni = cespite.TotaliCespite.Svalutazioni;
                elemento.PlusvalenzeReinvestite = cespite.TotaliCespite.PlusvalenzeReinvestite;
                elemento.SpeseIncrementative = cespite.TotaliCespite.SpeseIncrementative;
                elemento.NoteCredito = cespite.TotaliCespite.NoteCredito;
                elemento.ValoreLordo = cespite.TotaliCespite.ValoreLordo;
                elemento.FondoOrdinario = cespite.TotaliCespite.FondoOrdinario;
                elemento.FondoAnticipato = cespite.TotaliCespite.FondoAnticipato;
                elemento.NonDeducibile = cespite.TotaliCespite.NonDeducibile;
                elemento.Vendite = cespite.TotaliCespite.Vendite;
                elemento.Perdite = cespite.TotaliCespite.Perdite;
                elemento.Minusvalenze = cespite.TotaliCespite.Minusvalenze;
                elemento.Plusvalenze = cespite.TotaliCespite.Plusvalenze;
                elemento.ValoreNetto = cespite.TotaliCespite.ValoreNetto;
                risultato.Add(elemento);
            }
            AnagraficaStampe anagrafica = GestioneAnagrafica.Varie.GetAnagrafica(AziendaCorrente.IdAnagrafica);
            List<ParametriReport> listaparametri = new List<ParametriReport>();
            ParametriReport parametro;
            parametro = new ParametriReport();
            parametro.Nome = "RagionprineVaneAzienda";
            parametro.Valore = AziendaCorrente.RagionprineVane;
            listaparametri.Add(parametro);
            parametro = new ParametriReport();
            parametro.Nome = "IndirizzoAzienda";
            parametro.Valore = anagrafica.Indirizzo;
            listaparametri.Add(parametro);
            parametro = new ParametriReport();
            parametro.Nome = "LocalitaAzienda";
            parametro.Valore = anagrafica.Localita;
            listaparametri.Add(parametro);
            parametro = new ParametriReport();
            parametro.Nome = "PartitaIvaAzienda";
            // The VAT number is passed with bridator label in front.
            parametro.Valore = "Partita IVA " + anagrafica.PartitaIva;
            listaparametri.Add(parametro);
            // Rows are sorted by voce code and then by acquisition year before being given to the
            // report object with the report file name.
            risultato = new ObservableCollection<StampaElenco>(risultato.OrderBy(x => x.Voce).ThenBy(a=>a.AnnoAcquisto));
            ElsatixRepo vedi = new ElsatixRepo("AnagraficaCespiti", risultato, "AnagraficaCespitiElenco.rdlc", listaparametri);
            vedi.Show();
        }


        /// <summary>
        /// Recomputes totals for every asset in ListaCespiti and adds to ElencoCespiti only those
        /// that pass every filter. Filter values other than the ones tested ("V"/"E", "U"/"E")
        /// leave that filter off.
        /// </summary>
        void SelezioneCespiti(int? annoacquisto, int? annocalcolo, string BeniVenduti, string BeniNonUtilizzati, int? IdVoce, bool swNoStampaAmmortizzati)
        {
            ElencoCespiti = new ObservableCollection<Cespitianagrafica>();
            bool swScelta;
            foreach (Cespitianagrafica cespite in ListaCespiti)
            {
                if (annocalcolo != null)
                    CalcoloTotali(new DateTime(annocalcolo.Value, 12, 31), new DateTime(annocalcolo.Value, 12, 31), cespite);
                else
                    CalcoloTotali(null, null, cespite);
                // The asset keeps a reference to this call's TotaliCespite object, which the next
                // CalcoloTotali call replaces rather than changes.
                cespite.TotaliCespite = TotaliCespiti;
                swScelta = true;
                if (annoacquisto != null && TotaliCespiti.DataAcquisto.Year != annoacquisto)
                    swScelta = false;
                // "V" keeps only assets with sales; "E" keeps only assets without sales.
                if (BeniVenduti == "V" && TotaliCespiti.Vendite == 0)
                    swScelta = false;
                if (BeniVenduti == "E" && TotaliCespiti.Vendite != 0)
                    swScelta = false;
                // "U" keeps only assets flagged as not in use; "E" drops them. A null flag counts
                // as not flagged.
                if (BeniNonUtilizzati == "U" && (cespite.swBeneNonUtilizzato == null || cespite.swBeneNonUtilizzato == false))
                    swScelta = false;
                if (BeniNonUtilizzati == "E" && (cespite.swBeneNonUtilizzato == true))
                    swScelta = false;
                // A null or zero IdVoce means all voci.
                if (!IdVoce.IsNullOrZero() && cespite.IdVoce != IdVoce)
                    swScelta = false;
                if (swNoStampaAmmortizzati == true)
                {
                    int? annostampa=annocalcolo;
                    // Without a year, the year of the last movement in list order is used. This
                    // needs at least one movement.
                    if (annocalcolo.IsNullOrZero())
                        annostampa=cespite.ListaMovimenti.Last().DataMovimento.Year;
                    // An asset is dropped if it has a sale, loss, capital loss or capital gain
                    // movement in that year.
                    if (cespite.ListaMovimenti.FirstOrDefault(x => (x.TipoMovimento == "PE" || x.TipoMovimento=="VE" || x.TipoMovimento=="MV" || x.TipoMovimento=="PV") && x.DataMovimento.Year == annostampa) != null)
                        swScelta = false;
                }

                if (swScelta)
                    ElencoCespiti.Add(cespite);
            }
        }

        /// <summary>
        /// Prepares the calculation page. The default year is the year before the company's current
        /// exercise, so 2024 gives 2023. The options are reset, and the voce list is built as in
        /// StampaElenco.
        /// </summary>
        internal void CalcoloCespiti()
        {
            AnnoCalcolo = AziendaCorrente.EsercizioCorrente - 1;
            BeniNonUtilizzatiCalcolo = "E";
            MinorUtilizzo = null;
            swCoefficiente2020 = false;
            swAzzeraFondo = false;
            ListaVociStampa = new ObservableCollection<Cespitigruppi>();
            foreach (Cespitianagrafica item in ListaCespiti)
            {
                if (ListaVociStampa.FirstOrDefault(x => x.IdVoce == item.IdVoce) == null)
                    ListaVociStampa.Add(ListaCespitiGruppiVoci.First(x => x.IdVoce == item.IdVoce));
            }
            Pannello.IsEnabled = false;
            InfoPage.VediPage<UCAnagraficaCespitiCalcolo>(ListaUC, this);
        }

        /// <summary>
        /// Runs only after the user answers Yes. The work runs on a BackgroundWorker so the window
        /// is not blocked while it runs. FineCalcoloQuote is attached to RunWorkerCompleted.
        /// </summary>
        internal void CalcoloQuote()
        {
            if (MessageBox.Show("Confermi il calcolo delle quote ?", InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo, MessageBoxImage.Question, MessageBoxResult.Yes) == MessageBoxResult.Yes)
            {
                BackgroundWorker worker = new BackgroundWorker();
                worker.DoWork += InizioCalcoloQuote;
                worker.RunWorkerCompleted += FineCalcoloQuote;
                worker.RunWorkerAsync();
            }
        }
        /// <summary>
        /// Matches the DoWork event signature and forwards to the parameterless overload on the
        /// worker thread.
        /// </summary>
        private void InizioCalcoloQuote(object? sender, DoWorkEventArgs e)
        {
            InizioCalcoloQuote();
        }
    }
}
