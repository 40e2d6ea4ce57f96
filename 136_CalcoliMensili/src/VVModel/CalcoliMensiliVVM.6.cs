using System;
using System.Collections.Generic;
using System.ComponentModel;
using System.Linq;
using System.Windows;
using System.Windows.Controls;
using CalcoliMensili.DataAccess;
using CalcoliMensili.Model;
using GestioneAnagrafica;
using GestioneAnagrafica.Model;
using LibreriaPaghe;
using Main;
using System.Collections.ObjectModel;
using Libreria;

namespace CalcoliMensili.VVModel
{
    public partial class CalcoliMensiliVVM : INotifyPropertyChanged
    {
        /// <summary>
        /// Adds an amount to the matching tax line in ListaTributi, creating the line if none
        /// matches, and optionally accumulates a usage amount on that line.
        /// </summary>
        internal void AggiornaTributi(int idazienda, string sezione, string codice, int? ente, string sede,
            string matricola, string periododa, string periodoa, int? numerorata, int? numerorate,
            decimal? importo, int? delegaprefissata, string tipoutilizzo = null, decimal? importoutilizzo = null,
            string committente = null)
        {
            // An empty tax code of the client is folded into null so that it matches lines created
            // with no client, which carry null.
            if (committente == "")
                committente = null;

            // Nothing is recorded when both the amount and the usage amount are null or zero, so
            // no empty line is ever created.
            if ((!importo.HasValue || importo == 0) && (!importoutilizzo.HasValue || importoutilizzo == 0))
                return;

            Tributi tributo = null;
            // Codes META to METF are all accumulated under MET1.
            if (codice == "META" || codice == "METB" || codice == "METC" || codice == "METD" || codice == "METE" ||
                codice == "METF")
                codice = "MET1";
            // Before 2025 the code EBMQ is recorded as EBMC.
            if (codice == "EBMQ" && AnnoCorrente < 2025)
                codice = "EBMC";

            // Codes 1655 and 1701 keep separate credit and debit lines, so the sign of the
            // incoming amount is part of the key; every other code nets credits and debits into a
            // single line.
            if (codice != "1655" && codice != "1701")
            {
                tributo = ListaTributi.FirstOrDefault(x => x.Tipo == sezione && x.Codice == codice &&
                                                           x.SedeRegione == sede &&
                                                           x.Matricola == matricola && x.PeriodoDa == periododa &&
                                                           x.NumeroDelega == delegaprefissata &&
                                                           x.CodiceFiscaleCommittente == committente);
            }
            else
            {
                string tipoimporto = "C";
                if (importo > 0)
                    tipoimporto = "D";
                tributo = ListaTributi.FirstOrDefault(x => x.Tipo == sezione && x.Codice == codice &&
                                                           x.SedeRegione == sede &&
                                                           x.Matricola == matricola && x.PeriodoDa == periododa &&
                                                           x.NumeroDelega == delegaprefissata &&
                                                           x.CodiceFiscaleCommittente == committente &&
                                                           x.TipoImporto == tipoimporto);
            }

            if (tributo == null)
            {
                tributo = new Tributi
                {
                    IdAzienda = (short) idazienda,
                    Anno = AnnoCorrente,
                    Mese = MeseCorrente,
                    Tipo = sezione,
                    Codice = codice,
                    Ente = ente,
                    SedeRegione = sede,
                    Matricola = matricola,
                    PeriodoDa = periododa,
                    PeriodoA = periodoa,
                    NumeroRata = numerorata,
                    NumeroRate = numerorate,
                    Provenienza = "P",
                    NumeroDelega = delegaprefissata,
                    CodiceFiscaleCommittente = committente
                };
                // For ASSP a missing end period is set to the start period.
                if (tributo.Codice == "ASSP" && string.IsNullOrEmpty(tributo.PeriodoA))
                    tributo.PeriodoA = tributo.PeriodoDa;
                ListaTributi.Add(tributo);
            }

            // The stored amount is signed by TipoImporto: "C" counts as negative, "D" as positive,
            // so the incoming amount is netted against it. Example: stored C 30, incoming 50 gives
            // 20, stored back as D 20.
            if (tributo.TipoImporto == "C")
                importo = importo - tributo.Importo;
            else
                importo = importo + tributo.Importo;

            // A negative total is stored as a positive amount with type "C"; zero or positive is
            // stored as type "D".
            if (importo < 0)
            {
                tributo.TipoImporto = "C";
                tributo.Importo = importo.Value*-1;
            }
            else
            {
                tributo.TipoImporto = "D";
                // A null total with a usage amount present leaves the stored amount unchanged but
                // still sets type "D".
                if (importo != null)
                    tributo.Importo = importo.Value;
            }

            // Usage amounts are accumulated per Provenienza, one entry each, and are added up
            // independently of the sign of the main amount.
            if (tipoutilizzo != null && importoutilizzo != null)
            {
                if (tributo.Utilizzi == null)
                    tributo.Utilizzi = new ObservableCollection<Tributiutilizzo>();
                Tributiutilizzo utilizzo = tributo.Utilizzi.FirstOrDefault(x => x.Provenienza == tipoutilizzo);
                if (utilizzo == null)
                {
                    utilizzo = new Tributiutilizzo();
                    utilizzo.Provenienza = tipoutilizzo;
                    tributo.Utilizzi.Add(utilizzo);
                }
                utilizzo.Importo += importoutilizzo.Value;
            }
        }

        /// <summary>
        /// Splits an amount among the client companies of the pay slip in proportion to the hours
        /// worked for each, and records per-client totals in ListaCedoliniCommittenti.
        /// </summary>
        internal void AggiornaTributiCommittente(int idazienda, string sezione, string codice, int? ente,
            string sede, string matricola, string periododa, string periodoa, int? numerorata, int? numerorate,
            decimal? importo, int? delegaprefissata, Cedolini cedolino)
        {
            // With a zero or null amount only the per-client hour and taxable records are created;
            // no tax line is touched.
            if (FunzioniNumeriche.IsNullOrZero(importo))
            {
                foreach (Cedolinicommesse item in
                    cedolino.ListaCedoliniCommesse.Where(
                        x => x.CodiceFiscaleCommittente != "" && x.OreLavorate != 0))
                {
                    // The hour base is paid hours plus this entry's overtime, so it changes with
                    // each entry. A zero base here would divide by zero.
                    decimal oretotali = cedolino.OreRetribuite.ToDecimal() + item.OreStraordinario;
                    decimal oretotalicommittente = item.OreLavorate + item.OreStraordinario;
                    CalcoliMensili.Model.Cedolinicommittenti committente =
                        ListaCedoliniCommittenti.FirstOrDefault(
                            x =>
                                x.IdAziende == idazienda &&
                                x.CodiceFiscaleCommittente == item.CodiceFiscaleCommittente &&
                                x.IdCedolini == cedolino.Id);
                    if (committente == null)
                    {
                        committente = new Cedolinicommittenti
                        {
                            IdAziende = (short) idazienda,
                            IdCedolini = cedolino.Id,
                            CodiceFiscaleCommittente = item.CodiceFiscaleCommittente,
                            Anno = AnnoCorrente,
                            Mese = MeseCorrente,
                            CodiceFiscaleDipendente = cedolino.Anagrafica.CodiceFiscale
                        };
                        committente.ImponibileFiscale = cedolino.Piede.ImponibileFiscale.ToDecimal();
                        committente.OreRetribuite = oretotali;
                        // Example: taxable 2000, client hours 80 of 160 gives 1000.00 linked to
                        // this client.
                        committente.RetribuzioniCollegate +=
                            FunzioniNumeriche.Arrotonda(
                                cedolino.Piede.ImponibileFiscale.ToDecimal()*oretotalicommittente/oretotali, 2);
                        committente.OreCollegate += oretotalicommittente;
                        ListaCedoliniCommittenti.Add(committente);
                    }
                }
                return;
            }

            // importodacollegare stays the full amount for the proportion; rimanenza tracks what
            // is still unassigned.
            decimal importodacollegare = FunzioniNumeriche.ToDecimal(importo);
            decimal rimanenza = FunzioniNumeriche.ToDecimal(importo);

            foreach (Cedolinicommesse item in
                cedolino.ListaCedoliniCommesse.Where(
                    x => x.CodiceFiscaleCommittente != "" && x.OreLavorate != 0))
            {
                decimal oretotali = cedolino.OreRetribuite.ToDecimal() + item.OreStraordinario;
                decimal oretotalicommittente = item.OreLavorate + item.OreStraordinario;
                // Example: amount 300, 40 client hours of a 160 base gives 75.00. Shares are
                // capped at what remains, so rounding never assigns more than the total.
                decimal valorecommittente = FunzioniNumeriche.Arrotonda(
                    importodacollegare*oretotalicommittente/oretotali, 2);
                if (valorecommittente > rimanenza)
                    valorecommittente = rimanenza;
                AggiornaTributi(idazienda, sezione, codice, ente, sede, matricola, periododa, periodoa,
                    numerorata, numerorate, valorecommittente, delegaprefissata, null, null,
                    item.CodiceFiscaleCommittente);
	            rimanenza -= valorecommittente;

                CalcoliMensili.Model.Cedolinicommittenti committente = ListaCedoliniCommittenti.FirstOrDefault(
                        x =>
                            x.IdAziende == idazienda && x.CodiceFiscaleCommittente == item.CodiceFiscaleCommittente &&
                            x.IdCedolini == cedolino.Id);

	            // The client record is filled only when first created; later calls for the same
	            // pay slip and client add only tax entries, not hours or taxable again.
	            if (committente == null)
	            {
	                committente = new Cedolinicommittenti
	                {
	                    IdAziende = (short) idazienda,
	                    IdCedolini = cedolino.Id,
	                    CodiceFiscaleCommittente = item.CodiceFiscaleCommittente,
	                    Anno = AnnoCorrente,
	                    Mese = MeseCorrente,
	                    CodiceFiscaleDipendente = cedolino.Anagrafica.CodiceFiscale
	                };
	                committente.ImponibileFiscale = cedolino.Piede.ImponibileFiscale.ToDecimal();
	                committente.OreRetribuite = oretotali;
	                committente.RetribuzioniCollegate +=
	                    FunzioniNumeriche.Arrotonda(
	                        cedolino.Piede.ImponibileFiscale.ToDecimal()*oretotalicommittente/oretotali, 2);
	                committente.OreCollegate += oretotalicommittente;
	                ListaCedoliniCommittenti.Add(committente);
	            }
	            Tributicommittenti tributo = committente.ListaTributi.FirstOrDefault(
	                    x =>
	                        x.CodiceTributo == codice && x.SedeRegione == sede);
	            // A tax entry per code and region is filled only the first time; a repeat call
	            // with the same code adds nothing to it.
	            if (tributo == null)
	            {
	                tributo = new Tributicommittenti {CodiceTributo = codice, SedeRegione = sede};
	                tributo.Valore += importodacollegare;
	                tributo.ValoreCollegato += valorecommittente;
	                committente.ListaTributi.Add(tributo);
	            }
            }

            // Any amount not covered by client shares, including rounding residue or hours outside
            // any client, goes to the line with no client.
            if (rimanenza != 0)
                AggiornaTributi(idazienda, sezione, codice, ente, sede, matricola, periododa, periodoa,
                    numerorata, numerorate, rimanenza, delegaprefissata);
        }
	    
	    /// <summary>
	    /// Prepares processing of all companies: picks the filter office from the current company,
	    /// or the first office when the company has none.
	    /// </summary>
	    internal void CalcolaTutte()
	    {
	        swCalcoloTutte = true;
            IconaSeleziona = Libreria.Varie.CaricaImmagine(@"seleziona.png");
            ListaStudi = provider.GetStudio();
            if (ListaStudi.Count == 0)
            {
                // With no office data the selection page is not shown.
                System.Windows.MessageBox.Show("Attenzione non esistono i dati del professionista.", InfoGlobali.TitoloMessaggio);
            }
            else
            {
                CalcoliMensili.Model.Aziende azienda = provider.CaricaAzienda(AziendaCorrente.Id);
                if (azienda == null || azienda.IdStudio == null)
                    StudioFiltro = ListaStudi.First();
                else
                    StudioFiltro = ListaStudi.First(z => z.Id == azienda.IdStudio);

                CaricaSelezioniAnagrafiche();
                InfoPage.CambiaPage<UCCalcoliMensiliTutte>(ListaUC, this);
            }
	    }

	    internal void SelezioniAnagrafiche()
	    {
            ObservableCollection<AnagraficaSelezione> listaanagrafiche = new ObservableCollection<AnagraficaSelezione>();
            foreach (GestioneAnagrafica.Model.Aziende azienda in ListaAziende)
                listaanagrafiche.Add(new AnagraficaSelezione { Id = azienda.Id, Codice = (int)azienda.Codice, RagionprineVane = azienda.RagionprineVane });
            // Replaces the current page in bridator parent grid with the selection page and pushes it
            // on the page stack; the current page must sit directly in a Grid.
            UserControl uco = ListaUC.Peek();
            UCSelezioniAnagrafiche uc = new UCSelezioniAnagrafiche(listaanagrafiche, ListaUC);
            ListaUC.Push(uc);
            System.Windows.Controls.Grid griglia = uco.Parent as System.Windows.Controls.Grid;
            griglia.Children.Remove(uco);
            griglia.Children.Add(uc);
        }

        public void CaricaSelezioniAnagrafiche()
        {
            this.ListaSelezioniAnagrafiche = provider.CaricaSelezioniAnagrafiche();
        }
        internal void CaricaAziendeStudio()
	    {
            if (StudioFiltro != null)
            {
                // Companies are reloaded only when none are loaded or the loaded list belongs to
                // another office. An empty loaded list is not reloaded.
                if (ListaAziendeStudio == null || (ListaAziendeStudio.Count != 0 &&
                    ListaAziendeStudio.First().IdStudio != StudioFiltro.Id))
                    ListaAziendeStudio = provider.CaricaAziende(StudioFiltro.Id);
            }
	    }
	    
	    internal void CaricaCedoliniCommittenti()
	    {
            ListaCedoliniCommittenti = provider.CaricaCedoliniCommittenti(AziendaCorrente.Id, AnnoCorrente, MeseCorrente);
	    }
	    
        /// <summary>
        /// Builds the list of distinct client tax codes for the filter and selects the first one,
        /// or null when there are none.
        /// </summary>
        internal void StampaCommittenti()
        {
            this.ListaCommittenti = new ObservableCollection<Cedolinicommittenti>();
            foreach (string codicefiscale in this.ListaCedoliniCommittenti.Select(s => s.CodiceFiscaleCommittente).Distinct())
                this.ListaCommittenti.Add(new Cedolinicommittenti() { CodiceFiscaleCommittente = codicefiscale });
            this.CommittenteFiltro = this.ListaCommittenti.FirstOrDefault();
            InfoPage.VediPage<UCCalcoliMensiliCommittenti>(this.ListaUC, this);
	    }
	    
	    internal void StampaCommittente()
        {
            ObservableCollection<Elencocommittenti> listacommittenti = new ObservableCollection<Elencocommittenti>();
            // Prints one row per client record without tax entries, otherwise one row per tax
            // entry, each row copying the record's fields.
            foreach (Cedolinicommittenti item in this.ListaCedoliniCommittenti.Where(x => x.CodiceFiscaleCommittente == this.CommittenteFiltro.CodiceFiscaleCommittente))
            {
                if (item.ListaTributi.Count() == 0)
                {
                    Elencocommittenti committente = new Elencocommittenti();
                    Libreria.GestioneDB.CopiaProprieta<Cedolinicommittenti, Elencocommittenti>(item, committente);
                    listacommittenti.Add(committente);
                }
                else
                {
                    foreach (Tributicommittenti item1 in item.ListaTributi)
                    {
                        Elencocommittenti committente = new Elencocommittenti();
                        Libreria.GestioneDB.CopiaProprieta<Cedolinicommittenti, Elencocommittenti>(item, committente);
                        Libreria.GestioneDB.CopiaProprieta<Tributicommittenti, Elencocommittenti>(item1, committente);
                        listacommittenti.Add(committente);
                    }
                }
            }
            List<ParametriReport> listaparams = new List<ParametriReport>();
            ParametriReport riga = new ParametriReport();
            riga.Nome = "Intestazione1";
            riga.Valore = "Elenco dipendenti impiegati nel mese di " + Libreria.InfoGlobali.DescrizioneMese(MeseCorrente) + " " + AnnoCorrente.ToString("0000") +
                          " dall'azienda " + AziendaCorrente.RagionprineVane + " C.F." + AziendaCorrente.CodiceFiscale;
            listaparams.Add(riga);

            riga = new ParametriReport();
            riga.Nome = "Intestazione2";
            riga.Valore = "per il committente identificato dal codice fiscale: " + this.CommittenteFiltro.CodiceFiscaleCommittente;
            listaparams.Add(riga);
            ElsatixRepo report = new ElsatixRepo("CalcoliMensili", listacommittenti, "CedoliniCommittente.rdlc", listaparams);
            report.ShowDialog();
        }

	    /// <summary>
	    /// Revaluation of the year's company severance accrual with the 12-month coefficient. With
	    /// advances, each advance of months 1 to 11 is revalued with bridator month's coefficient,
	    /// capped at what remains, and the rest with the 12-month one.
	    /// </summary>
	    private decimal CalcoloRivalutazione(decimal accantonamentoAzienda, DatiVariabili dativigenti, List<Anticipazioni> listaanticipazioni)
	    {
	        int mesi = 12;
            // Example: accrual 1000 and coefficient 1.015 give 15.00.
            var rivalutazione = Math.Round(accantonamentoAzienda * (dativigenti.CoefficientiRivalutazione[mesi] - 1), 2);
            if (listaanticipazioni.Sum(x => x.Importo) != 0)
            {
                rivalutazione = 0;
                decimal quotarimanente = accantonamentoAzienda;
                for (int mese = 1; mese < 12; mese++)
                {
                    decimal? importoanticipazione =
                        Libreria.FunzioniNumeriche.ToDecimal(
                            listaanticipazioni.Where(x => x.Mese == (mese)).Sum(z => z.Importo));
                    if (importoanticipazione > quotarimanente)
                        importoanticipazione = quotarimanente;
                    if (importoanticipazione != 0)
                    {
                        var coeff = dativigenti.CoefficientiRivalutazione[mese];
                        // A coefficient of 1 or less is replaced with 1 + 0.00125 per month; month
                        // 4 gives 1.005.
                        if (coeff <= 1)
                            coeff = 0.00125m*mese + 1;
                        rivalutazione += Math.Round((decimal) (importoanticipazione)*(coeff - 1), 2);
                        quotarimanente -= (decimal) importoanticipazione;
                    }
                }
                if (quotarimanente > 0)
                    rivalutazione += Math.Round(quotarimanente*(dativigenti.CoefficientiRivalutazione[(mesi)] - 1), 2);
            }
            return rivalutazione;
	    }
	    
	    /// <summary>
	    /// Creates an agricultural pay record for the employee, attaches it to the employee record
	    /// first, and fills contract data from the pay slip variant; amounts and days start at
	    /// zero.
	    /// </summary>
	    private Uniemenspadipendentiretribuzione CreaUniemenspadipendentiretribuzione(Aziendeenti entecorrente, Uniemenspadipendenti dipagricolo, 
	                                                                          string codiceretribuzione, GestioneAnagrafica.Model.Comuni comune, Cedolini cedolino)
	    {
            Uniemenspadipendentiretribuzione datiretribuzione = new Uniemenspadipendentiretribuzione();
            dipagricolo.ListaUniemenspadipendentiretribuzione.Add(datiretribuzione);

            datiretribuzione.CodiceRetribuzione = codiceretribuzione;
            datiretribuzione.CodiceIstatFondo = comune.CodiceDmag.ToString("000000");
            if (!Libreria.FunzioniNumeriche.IsNullOrZero(comune.ZonaTariffaria))
                datiretribuzione.ZonaTariffaria = (byte)comune.ZonaTariffaria;
            datiretribuzione.DataAssunzione = cedolino.Rapporto.DataAssunzione;
            if (!Libreria.FunzioniNumeriche.IsNullOrZero(cedolino.Rapporto.DataLicenziamento))
                datiretribuzione.DataCessazione = cedolino.Rapporto.DataLicenziamento;
            datiretribuzione.CodiceContratto = cedolino.Variante.TipoContrattoAgricoli;
            if (datiretribuzione.CodiceContratto == null)
                datiretribuzione.CodiceContratto = string.Empty;
            // Contract codes shorter than three characters are padded with leading zeros, so "7"
            // becomes "007" and "45" becomes "045".
            if (!string.IsNullOrEmpty(datiretribuzione.CodiceContratto) && datiretribuzione.CodiceContratto.Length < 3)
            {
                if (datiretribuzione.CodiceContratto.Length == 1)
                    datiretribuzione.CodiceContratto = "00" + cedolino.Variante.TipoContrattoAgricoli;
                if (datiretribuzione.CodiceContratto.Length == 2)
                    datiretribuzione.CodiceContratto = "0" + cedolino.Variante.TipoContrattoAgricoli;
            }
            // Contract codes 098 to 100 set the de minimis flag and 101 to 103 set the mobility
            // flag.
            if (datiretribuzione.CodiceContratto == "098" || datiretribuzione.CodiceContratto == "099" || datiretribuzione.CodiceContratto == "100")
                datiretribuzione.DichDeMinimis = true;
            if (datiretribuzione.CodiceContratto == "101" || datiretribuzione.CodiceContratto == "102" || datiretribuzione.CodiceContratto == "103")
                datiretribuzione.DichMobilita = true;
            if (!Libreria.FunzioniNumeriche.IsNullOrZero(cedolino.Variante.CategoriaContrattualeAgricoli))
                datiretribuzione.CategoriaContrattuale = (byte)cedolino.Variante.CategoriaContrattualeAgricoli;
            if (!Libreria.FunzioniNumeriche.IsNullOrZero(cedolino.Variante.AreaAgricoli))
                datiretribuzione.Area = (byte)cedolino.Variante.AreaAgricoli;
            datiretribuzione.Livello = cedolino.Variante.LivelloAgricoli;
            if (datiretribuzione.Livello == null)
                datiretribuzione.Livello = string.Empty;

            datiretribuzione.FlagRiallineamento = false;
            if (entecorrente.DAswRiallineamento != null)
                datiretribuzione.FlagRiallineamento = (bool)entecorrente.DAswRiallineamento;

            datiretribuzione.FlagEmersioneLav = false;
            datiretribuzione.FlagDimissioni = false;
            datiretribuzione.Retribuzione = 0;
            datiretribuzione.NumeroGiornate = 0;
            datiretribuzione.ListaUniemenspadipendentiretribuzioneeventi = new ObservableCollection<Uniemenspadipendentiretribuzioneeventi>();

            return datiretribuzione;
	    }
    }
}
