/*
 * View-model that, for a chosen company, employee and employment relation, searches for the gross
 * TFR advance whose net after withholding equals the net amount entered, and fills a DatoStampa
 * record for printing. Selecting a company loads its employees through the provider. Selecting an
 * employee loads that employee's relations for AnnoErogazione and picks the one with the latest
 * hire date. CalcolaCommand runs CalcolaAmmontareLordo, which sums the relation's accruals and
 * payslip history into a reference income, derives an average tax rate and then searches for the
 * gross by stepping. StampaCommand is enabled only once DatoStampa exists, and it shows that
 * record in a print window.
 */
using AnticipazioneTFRLorda.DataAccess;
using AnticipazioneTFRLorda.Model;
using Controlli.Command;
using GestioneAnagrafica.DataAccess;
using GestioneAnagrafica.Model;
using Libreria;
using Libreria.GestioneTabelle;
using LibreriaPaghe;
using Main;
using Microsoft.EntityFrameworkCore;
using System;
using System.Collections.ObjectModel;
using System.Linq;

namespace AnticipazioneTFRLorda.VVModel
{
    public class AnticipazioneTFRLordaVVM : ZENRELORModel
    {
        public ObservableCollection<Aziende> ListaAziende { get; set; }
        public DelegateCommand EsciCommand { get; private set; }
        public DelegateCommand CalcolaCommand { get; private set; }
        public DelegateCommand StampaCommand { get; private set; }
        /// <summary>
        /// Supplies employees, employment relations and payslip history; it is set once in the
        /// constructor and used by the AziendaCorrente and DipendenteCorrente setters and by the
        /// calculation.
        /// </summary>
        private AnticipazioneTFRLordaProvider provider;
        private ObservableCollection<Tabelle> dipendenti;
        private Tabelle dipendentecorrente;
        private ObservableCollection<RapportoLavoro> rapportilavoro;
        private RapportoLavoro rapportolavorocorrente;
        private decimal importolordo;
        private decimal importonetto;
        private int annoerogazione;
        private int meseerogazione;
        private ObservableCollection<Cedolini> storicocedolini;
        private Aziende aziendacorrente;
        private DatoStampa datostampa;

        public ObservableCollection<Tabelle> Dipendenti
        {
            get { return dipendenti; }
            set
            {
                dipendenti = value;
                OnPropertyChanged("Dipendenti");
            }
        }
        public Tabelle DipendenteCorrente
        {
            get { return dipendentecorrente; }
            set {
                // Remembers the previous employee Id, or 0 when there is none, so reselecting the
                // same employee does not reload relations.
                int id_dipendente = 0;
                if (DipendenteCorrente != null)
                    id_dipendente = DipendenteCorrente.Id;
                
                dipendentecorrente = value;
                if (dipendentecorrente == null)
                {
                    // Clearing the employee also drops its relations and any computed print data,
                    // which disables StampaCommand.
                    this.RapportiLavoro = null;
                    this.RapportoLavoroCorrente = null;
                    this.DatoStampa = null;
                }
                else
                    if (dipendentecorrente.Id != id_dipendente)
                {
                    // Needs AziendaCorrente to be non-null here. Relations are filtered by
                    // AnnoErogazione as it stands when the employee is chosen, so changing the
                    // year afterwards does not reload them.
                    this.RapportiLavoro = this.provider.GetRapporti(this.AziendaCorrente.Id, dipendentecorrente.Id, this.AnnoErogazione);
                    // The default relation is the one with the most recent DataAssunzione; when no
                    // relations come back, RapportoLavoroCorrente is not reassigned.
                    if (this.RapportiLavoro != null && this.RapportiLavoro.Count > 0)
                        this.RapportoLavoroCorrente = this.RapportiLavoro.OrderByDescending(x => x.DataAssunzione).First();
                }

                OnPropertyChanged("DipendenteCorrente");
            }
        }
        public ObservableCollection<RapportoLavoro> RapportiLavoro
        {
            get { return rapportilavoro; }
            set
            {
                rapportilavoro = value;
                OnPropertyChanged("RapportiLavoro");
            }
        }
        public RapportoLavoro RapportoLavoroCorrente
        {
            get { return rapportolavorocorrente; }
            set
            {
                rapportolavorocorrente = value;
                OnPropertyChanged("RapportoLavoroCorrente");
            }
        }
        public decimal ImportoLordo
        {
            get { return importolordo; }
            set
            {
                importolordo = value;
                OnPropertyChanged("ImportoLordo");
            }
        }
        public decimal ImportoNetto
        {
            get { return importonetto; }
            set
            {
                importonetto = value;
                OnPropertyChanged("ImportoNetto");
            }
        }
        public int AnnoErogazione
        {
            get { return annoerogazione; }
            set
            {
                annoerogazione = value;
                OnPropertyChanged("AnnoErogazione");
            }
        }
        public int MeseErogazione
        {
            get { return meseerogazione; }
            set
            {
                meseerogazione = value;
                OnPropertyChanged("MeseErogazione");
            }
        }
        public ObservableCollection<Cedolini> StoricoCedolini
        {
            get { return storicocedolini; }
            set
            {
                storicocedolini = value;
                OnPropertyChanged("StoricoCedolini");
            }
        }
        public Aziende AziendaCorrente
        {
            get { return aziendacorrente; }
            set
            {
                // The previous company Id, or 0 when there is none, decides whether employees must
                // be reloaded.
                int id_azienda = 0;
                if (AziendaCorrente != null)
                    id_azienda = AziendaCorrente.Id;

                aziendacorrente = value;
                OnPropertyChanged("AziendaCorrente");
                if (aziendacorrente == null)
                {
                    // A null company clears employees, selection, amounts and print data; setting
                    // DipendenteCorrente to null also cascades to the relations.
                    this.Dipendenti = null;
                    this.DipendenteCorrente = null;
                    this.ImportoNetto = 0;
                    this.ImportoLordo = 0;
                    this.DatoStampa = null;
                }
                else
                {
                    if (aziendacorrente.Id != id_azienda)
                    {
                        // Only a different company Id reloads employees and resets the employee
                        // and results; reassigning a company with the same Id keeps the current
                        // selection and amounts.
                        this.Dipendenti = this.provider.GetDipendenti(aziendacorrente.Id);
                        this.DipendenteCorrente = null;
                        this.DatoStampa = null;
                        this.ImportoNetto = 0;
                        this.ImportoLordo = 0;
                    }
                }
            }
        }
        public DatoStampa DatoStampa
        {
            get { return datostampa; }
            set { 
                datostampa = value;
                OnPropertyChanged("DatoStampa");
            }
        }

        public AnticipazioneTFRLordaVVM(AnticipazioneTFRLordaProvider provider)
        {
            this.provider = provider;
            // Exit is always enabled and closes the page registered under this name.
            this.EsciCommand = new DelegateCommand(o => InfoGlobali.ChiudiPagina("AnticipazioneTFRLorda"), o => true);
            // Calculate stays disabled until a company, employee, relation and nonzero net exist,
            // and Print stays disabled until a calculation has produced DatoStampa.
            this.CalcolaCommand = new DelegateCommand(o => this.CalcolaAmmontareLordo(), o => AbilitaCalcolo());
            this.StampaCommand = new DelegateCommand(o => this.StampaAnticipazione(), o => AbilitaStampa());

            // The list must be loaded before AziendaCorrente is set, because the setter looks the
            // company up in it and loads bridator employees.
            this.ListaAziende = RicercaAziendaProvider.GetAziende();

            // FirstOrDefault yields null when the global company Id is not in the list, which
            // sends the setter down its clearing branch. The year is still 0 at this point, but no
            // relations are loaded because the employee is reset to null.
            this.AziendaCorrente = ListaAziende.FirstOrDefault(x => x.Id == InfoGlobali.IdAziendaCorrente);
            this.AnnoErogazione = InfoGlobali.AnnoCorrente;
            this.MeseErogazione = InfoGlobali.MeseCorrente;
        }

        public void CalcolaAmmontareLordo()
        {
            // A fresh DatoStampa on each run means nothing from a previous calculation carries
            // over. The method assumes a non-null company, employee and relation, which
            // AbilitaCalcolo ensures when it runs through the command.
            DatoStampa = new DatoStampa();
            DatoStampa.Azienda = AziendaCorrente.RagionprineVane;
            DatoStampa.Dipendente = DipendenteCorrente.Descrizione;
            DatoStampa.Assunzione = RapportoLavoroCorrente.DataAssunzioneStringa;
            DatoStampa.Mese = InfoGlobali.DescrizioneMese(MeseErogazione) + " " + AnnoErogazione.ToString();

            bool fine = false;
            int? mesi_abbattimento_tempo_pieno = null;
            decimal? mesi_abbattimento_tempo_parziale = null;
            int? mesi_tempo_pieno_pregressi = null;
            decimal? mesi_tempo_parziale_pregressi = null;
            // Starts from the four stored month counters of the relation. The printed Anzianita is
            // taken before the payslip loop adds one month for each payslip that has a nonzero
            // seniority coefficient.
            int mesi_anzianita = 0;

            DateTime data_anzianita = RapportoLavoroCorrente.DataAnzianita != null && RapportoLavoroCorrente.DataAnzianita != DateTime.MinValue ? (DateTime)RapportoLavoroCorrente.DataAnzianita : RapportoLavoroCorrente.DataAssunzione;
            // Each stored counter is added only when present, and the part-time counters are cast
            // to int before being added.
            if (RapportoLavoroCorrente.MesiAnzianita2000TempoPieno != null)
            {
                mesi_anzianita += (int)RapportoLavoroCorrente.MesiAnzianita2000TempoPieno;
                mesi_abbattimento_tempo_pieno = mesi_abbattimento_tempo_pieno.AggiungiValore(RapportoLavoroCorrente.MesiAnzianita2000TempoPieno);
            }
            if (RapportoLavoroCorrente.MesiAnzianita2000TempoParziale != null)
            {
                mesi_anzianita += (int)RapportoLavoroCorrente.MesiAnzianita2000TempoParziale;
                mesi_abbattimento_tempo_pieno = mesi_abbattimento_tempo_pieno.AggiungiValore((int?)RapportoLavoroCorrente.MesiAnzianita2000TempoParziale);
                mesi_abbattimento_tempo_parziale = mesi_abbattimento_tempo_parziale.AggiungiValore((int?)RapportoLavoroCorrente.MesiAnzianita2000TempoParziale);
            }
            if (RapportoLavoroCorrente.MesiAnzianita2001TempoPieno != null)
            {
                mesi_anzianita += (int)RapportoLavoroCorrente.MesiAnzianita2001TempoPieno;
                mesi_tempo_pieno_pregressi = mesi_tempo_pieno_pregressi.AggiungiValore(RapportoLavoroCorrente.MesiAnzianita2001TempoPieno);
            }
            if (RapportoLavoroCorrente.MesiAnzianita2001TempoParziale != null)
            {
                mesi_anzianita += (int)RapportoLavoroCorrente.MesiAnzianita2001TempoParziale;
                mesi_tempo_pieno_pregressi = mesi_tempo_pieno_pregressi.AggiungiValore((int?)RapportoLavoroCorrente.MesiAnzianita2001TempoParziale);
                mesi_tempo_parziale_pregressi = mesi_tempo_parziale_pregressi.AggiungiValore((int?)RapportoLavoroCorrente.MesiAnzianita2001TempoParziale);
            }
            DatoStampa.Anzianita = mesi_anzianita;
            // SommaLordo is the candidate gross; it starts at the net amount and the search adds
            // steps to it.
            decimal SommaLordo = this.ImportoNetto;
            decimal importo_competenze = 0;
            DatiVariabili datiVariabili = new DatiVariabili(AnnoErogazione, MeseErogazione);
            decimal inps_4ter = 0;
            decimal importoatassare = 0;
            // The search step begins at 10000 and is divided by 10 after each overshoot, down to
            // 0.01.
            decimal passo = 10000;
            int divisore_passo = 1;
            // Payslips for this year, month and relation are kept in StoricoCedolini and read by
            // the loop below.
            StoricoCedolini = provider.CaricaStoricoCedolini(AnnoErogazione, MeseErogazione, RapportoLavoroCorrente.Id);
            // importo_competenze collects the TFR total: the relation's stored advances and
            // payments on account plus both accrual amounts, minus net revaluations already taxed,
            // then each payslip's accruals. The relation's advances also feed the printed
            // previous-advances total.
            if (RapportoLavoroCorrente.AnticipiTfr != null)
            {
                importo_competenze += (decimal)RapportoLavoroCorrente.AnticipiTfr;
                DatoStampa.ImportoAnticipazioniPrecedenti = DatoStampa.ImportoAnticipazioniPrecedenti.AggiungiValore(RapportoLavoroCorrente.AnticipiTfr);
            }
            if (RapportoLavoroCorrente.AccontiTfr != null)
            {
                importo_competenze += (decimal)RapportoLavoroCorrente.AccontiTfr;
                DatoStampa.ImportoAnticipazioniPrecedenti = DatoStampa.ImportoAnticipazioniPrecedenti.AggiungiValore(RapportoLavoroCorrente.AccontiTfr);
            }

            
            if (RapportoLavoroCorrente.AccantonamentoAzienda != null)
                importo_competenze += (decimal)RapportoLavoroCorrente.AccantonamentoAzienda;
            if (RapportoLavoroCorrente.AccantonamentoFondi != null)
                importo_competenze += (decimal)RapportoLavoroCorrente.AccantonamentoFondi;
            if (RapportoLavoroCorrente.RivalutazioniNetteAssoggettate != null)
                importo_competenze -= (decimal)RapportoLavoroCorrente.RivalutazioniNetteAssoggettate;
            // For each payslip, a nonzero seniority coefficient counts one month and accruals go
            // into the TFR total. Advances and payments on account go into inps_4ter and the
            // printed previous advances, and their withholdings go into importoatassare, which is
            // later subtracted from the tax due.
            foreach (Cedolini cedolino in StoricoCedolini)
            {
                if (cedolino.CoefficienteMeseAnzianita != null && cedolino.CoefficienteMeseAnzianita != 0)
                    mesi_anzianita++;
                if (cedolino.AccantonamentoTfrAzienda != null)
                    importo_competenze += (decimal)cedolino.AccantonamentoTfrAzienda;
                if (cedolino.AccantonamentoTfrFondo != null)
                    importo_competenze += (decimal)cedolino.AccantonamentoTfrFondo;
                if (cedolino.AccontiTfr.IsNullOrZero() == false)
                {
                    inps_4ter += (decimal)cedolino.AccontiTfr;
                    DatoStampa.ImportoAnticipazioniPrecedenti = DatoStampa.ImportoAnticipazioniPrecedenti.AggiungiValore(cedolino.AccontiTfr);
                }
                if (cedolino.AnticipiTfr.IsNullOrZero() == false)
                {
                    inps_4ter += (decimal)cedolino.AnticipiTfr;
                    DatoStampa.ImportoAnticipazioniPrecedenti = DatoStampa.ImportoAnticipazioniPrecedenti.AggiungiValore(cedolino.AnticipiTfr);
                }
                if (cedolino.RitenuteAccontiTfr.IsNullOrZero() == false)
                {
                    importoatassare += (decimal)cedolino.RitenuteAccontiTfr;
                    DatoStampa.RitenutaFiscalePrecOperata = DatoStampa.RitenutaFiscalePrecOperata.AggiungiValore(cedolino.RitenuteAccontiTfr);
                }
                if (cedolino.RitenuteAnticipiTfr.IsNullOrZero() == false)
                {
                    importoatassare += (decimal)cedolino.RitenuteAnticipiTfr;
                    DatoStampa.RitenutaFiscalePrecOperata = DatoStampa.RitenutaFiscalePrecOperata.AggiungiValore(cedolino.RitenuteAnticipiTfr);

                }
            }
            // Scales the TFR total to a yearly figure: with 36 months the coefficient is 144/36 =
            // 4. With fewer than 12 months, including 0 (which avoids a division by zero), the
            // coefficient is 12.
            decimal coeff_inpdap = (mesi_anzianita < 12) ? 12 : 12 * 12 / (decimal)mesi_anzianita;

            // For example, a total of 15000 with coefficient 4 gives a reference income of
            // 60000.00.
            decimal reddito_riferimento = Math.Round(importo_competenze * coeff_inpdap, 2);
            DatoStampa.RedditoRiferimento = reddito_riferimento;

            decimal imposta_calcolata = 0;
            // Ordinary tax is computed only for a positive reference income, so a zero or negative
            // income gives a tax of 0 and a rate of 0 below.
            if (reddito_riferimento > 0)
                imposta_calcolata = CalcoloImposte.ImpostaOrdinaria(AnnoErogazione, TipoCalcolo.Liquidazione, reddito_riferimento);
            datostampa.ImpostaRedditoRiferimento = imposta_calcolata;

            // Average rate as a percentage to two decimals: a tax of 15000 on 60000 gives 25.00,
            // and a reference income of 0 gives 0.
            decimal aliquota_applicata_4ter = reddito_riferimento != 0 ? Math.Round((imposta_calcolata * 100) / reddito_riferimento, 2) : 0;
            datostampa.AliquotaApplicabile = aliquota_applicata_4ter;
            DatoStampa.TotaleCompetenze = importo_competenze;

            // Adds the step until the resulting net reaches or passes ImportoNetto. On passing it,
            // steps back and divides the step by 10. The search stops on an exact match, or on
            // passing the target with the step at 0.01.
            while (fine == false)
            {
                // Example with a net of 1000, a rate of 25.00 and no other items. Trying 11000 and
                // then 2000 overshoots. Steps of 100 narrow to 1300, then steps of 10 to 1330,
                // steps of 1 to 1333 and steps of 0.1 to 1333.3. Finally 1333.33 gives a tax of
                // 333.33 and a net of exactly 1000.00, which ends the search.
                SommaLordo += passo;
                // Tax is charged on the candidate gross plus the payslip advances (inps_4ter) and
                // the relation's stored advances, less the abatement, with a floor of 0.
                decimal importo_da_tassare = SommaLordo + inps_4ter;
                decimal abbattimento = 0;
                decimal totale_mesi_anzianita = 0;
                // The abatement does not depend on SommaLordo, so it is the same on every pass. It
                // equals the AbbattimentoTfr for this year and month times the full-time plus
                // useful part-time months, divided by 12; for example, 24 months gives twice
                // AbbattimentoTfr.
                if (RapportoLavoroCorrente.MesiAnzianita2000TempoPieno != null)
                    totale_mesi_anzianita += (decimal)RapportoLavoroCorrente.MesiAnzianita2000TempoPieno;
                if (RapportoLavoroCorrente.MesiAnzianita2000TempoParzialeUtili != null)
                    totale_mesi_anzianita += (decimal)RapportoLavoroCorrente.MesiAnzianita2000TempoParzialeUtili;
                if (totale_mesi_anzianita != 0)
                    abbattimento = Math.Round(datiVariabili.AbbattimentoTfr * totale_mesi_anzianita / 12, 2);

                if (RapportoLavoroCorrente.AnticipiTfr != null)
                    importo_da_tassare += (decimal)RapportoLavoroCorrente.AnticipiTfr;
                if (RapportoLavoroCorrente.AccontiTfr != null)
                    importo_da_tassare += (decimal)RapportoLavoroCorrente.AccontiTfr;

                importo_da_tassare -= abbattimento;
                if (importo_da_tassare < 0)
                    importo_da_tassare = 0;
                DatoStampa.Abbattimento = abbattimento;

                // Tax due on the whole taxable amount at the average rate (for example, 5000 at
                // 25.00 gives 1250.00). Earlier withholdings are then subtracted, so only the
                // share for this advance remains.
                decimal imposta_di_riferimento = Math.Round(importo_da_tassare * aliquota_applicata_4ter / 100, 2);
                DatoStampa.RitenutaFiscaleDovuta = imposta_di_riferimento;
                imposta_di_riferimento -= importoatassare;

                // Reassigned on every pass, so the printed previous withholding is the payslip
                // total plus the relation's stored withholdings rather than growing across
                // iterations.
                DatoStampa.RitenutaFiscalePrecOperata = importoatassare;
                if (RapportoLavoroCorrente.RitenuteAccontiTfr != null)
                {
                    imposta_di_riferimento -= (decimal)RapportoLavoroCorrente.RitenuteAccontiTfr;
                    DatoStampa.RitenutaFiscalePrecOperata = DatoStampa.RitenutaFiscalePrecOperata.AggiungiValore(RapportoLavoroCorrente.RitenuteAccontiTfr);
                }
                if (RapportoLavoroCorrente.RitenuteAnticipiTfr != null)
                {
                    imposta_di_riferimento -= (decimal)RapportoLavoroCorrente.RitenuteAnticipiTfr;
                    DatoStampa.RitenutaFiscalePrecOperata = DatoStampa.RitenutaFiscalePrecOperata.AggiungiValore(RapportoLavoroCorrente.RitenuteAnticipiTfr);
                }
                // With a floor of 0, when earlier withholdings exceed the tax due, the advance
                // bears no tax and the net equals the gross.
                if (imposta_di_riferimento < 0)
                    imposta_di_riferimento = 0;
                DatoStampa.RitenutaFiscaleOperata = imposta_di_riferimento;

                // The net produced by the candidate gross is rounded to two decimals and compared
                // exactly with ImportoNetto.
                decimal lordo_verifica = Math.Round(SommaLordo - imposta_di_riferimento, 2);
                if (lordo_verifica == this.ImportoNetto)
                {
                    fine = true;
                    this.ImportoLordo = SommaLordo;
                }
                else
                {
                    // Below the target, the search continues with the same step.
                    if (lordo_verifica < this.ImportoNetto)
                        divisore_passo++;
                    else
                    {
                        // At the smallest step, an overshoot ends the search. ImportoLordo takes
                        // the overshooting gross before SommaLordo is stepped back.
                        if (passo == 0.01M)
                        {
                            fine = true;
                            this.ImportoLordo = SommaLordo;
                            DatoStampa.Anticipazione = this.ImportoLordo;
                        }
                        SommaLordo -= passo;
                        passo = passo / 10;
                    }
                }
            }
            // Set here as well, so Anticipazione is filled whichever way the loop ends.
            DatoStampa.Anticipazione = this.ImportoLordo;
            DatoStampa.AnticipazionePrecedente = DatoStampa.ImportoAnticipazioniPrecedenti;
            // The printed TotaleCompetenze ends as the requested net, replacing the TFR total set
            // before the loop.
            DatoStampa.TotaleCompetenze = this.ImportoNetto;
            // Taxable income is printed as previous advances plus this advance minus the
            // abatement, with each term converted by ToDecimal.
            datostampa.RedditoImponibile = datostampa.AnticipazionePrecedente.ToDecimal() + DatoStampa.Anticipazione.ToDecimal() - DatoStampa.Abbattimento.ToDecimal();
        }

        public bool AbilitaCalcolo()
        {
            // These are the conditions CalcolaAmmontareLordo relies on: all three selections
            // non-null and a nonzero net.
            return AziendaCorrente != null && DipendenteCorrente != null && RapportoLavoroCorrente != null && ImportoNetto != 0;
        }

        public bool AbilitaStampa()
        {
            // True once a calculation has run, until a company or employee change clears
            // DatoStampa.
            return (DatoStampa != null);
        }
        private void StampaAnticipazione()
        {
            // The print window receives a list of data items and the layout control; here the only
            // item is the current DatoStampa.
            ObservableCollection<Object> lista = new ObservableCollection<Object>();
            lista.Add(DatoStampa);
            ElsatixXPS wXPS = new ElsatixXPS(lista, new UCStampaDati());
            wXPS.ShowDialog();
        }
    }
}
