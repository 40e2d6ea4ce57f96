/*
 * Turns the payroll tables of a LibreriaDBContext into rows for statistical prints and for
 * selection lists. The lists are cost centres, companies and a company's activities. The prints
 * are a per-grade summary of payslips, the valuation of accruals and of their use, and the
 * biennial staff reports on headcount, hours and pay. Each method opens its own context, runs one
 * projection query, then filters and aggregates the materialised rows in memory; data moves only
 * through parameters and return values. The accrual methods form a chain: LeggiRapportiRatei
 * groups payslips by relationship, ValorizzaRatei values them, CalcoloRivalutazione adds the
 * revaluation of the fund, and OrdinaRatei sorts the rows for print. While loading, the methods
 * write a progress string to the view model's Riga.
 */
using Libreria;
using Libreria.DataContext;
using Libreria.Model;
using System.Collections.ObjectModel;
using System.Linq;
using DatiStatistici.Model;
using Microsoft.EntityFrameworkCore;
using System;
using System.Collections.Generic;
using DatiStatistici.VVModel;
using Libreria.GestioneTabelle;
using Controlli;
using LibreriaPaghe;
using GestioneAnagrafica.Model;
using Aziende = DatiStatistici.Model.Aziende;
using LibreriaPaghe.CalcolaMinimi;
using LibreriaPaghe.CalcolaMinimi.Model;
using System.Diagnostics.CodeAnalysis;
using System.Windows;
using System.Windows.Controls;


namespace DatiStatistici.DataAccess
{
    public partial class DatiStatisticiProvider
    {
        /// <summary>
        /// Loads every cost centre through GestioneDB.CaricaDati, which maps centricosto entities
        /// onto CentroCosto models, and returns them sorted by Descrizione.
        /// </summary>
        public ObservableCollection<CentroCosto> CaricaCentriCosto()
        {
            // This empty collection is replaced by the result of CaricaDati, so it is what is
            // returned only if that assignment is never reached.
            ObservableCollection<CentroCosto> lista = new ObservableCollection<CentroCosto>();
            using (LibreriaDBContext libreriaDBContext = new())
            {
                lista = GestioneDB.CaricaDati<Model.CentroCosto, Libreria.Model.centricosto>(libreriaDBContext);
            }

            // Sorting runs on the materialised list after the context is disposed. The new
            // collection is a different instance from the one CaricaDati returned.
            ObservableCollection<CentroCosto> risultato = new ObservableCollection<CentroCosto>(lista.OrderBy(z => z.Descrizione));
            return risultato;
        }

        /// <summary>
        /// Builds one Aziende model per company row, copying the company code and the registry
        /// fields of its anagrafica.
        /// </summary>
        public ObservableCollection<Aziende> CaricaAziende()
        {

            ObservableCollection<Aziende> lista = new ObservableCollection<Aziende>();
            using (LibreriaDBContext libreriaDBContext = new())
            {
                // Include eager-loads the anagrafica navigation by name, so bridator registry fields
                // are read within the same query while the context is open.
                foreach (var item in libreriaDBContext.aziende.Include("anagrafica"))
                {
                    // Every company is expected to have an anagrafica row, because item.anagrafica
                    // is dereferenced below without a null check.
                    Aziende newDatiAzienda = new Aziende();
                    // The entity Id is cast to int for the model.
                    newDatiAzienda.Id = (int)item.Id;
                    newDatiAzienda.Codice = item.Codice;
                    newDatiAzienda.RagionprineVane = item.anagrafica.RagionprineVane;
                    newDatiAzienda.CodiceFiscale = item.anagrafica.CodiceFiscale;
                    newDatiAzienda.PartitaIva = item.anagrafica.PartitaIva;

                    // The internal description falls back to RagionprineVane when it is null or
                    // empty, so the list always has some text to show for a company that has a
                    // registry name.
                    if (string.IsNullOrEmpty(item.anagrafica.DescrizioneInterna))
                        newDatiAzienda.DescrizioneInterna = item.anagrafica.RagionprineVane;
                    else
                        newDatiAzienda.DescrizioneInterna = item.anagrafica.DescrizioneInterna;

                    // The registry Id is kept so that callers can reach the company's anagrafica
                    // record.
                    newDatiAzienda.IdAnagrafica = item.anagrafica.Id;

                    lista.Add(newDatiAzienda);
                }

            }
            return lista;
        }

        /// <summary>
        /// Returns the activities whose IdAziende equals the argument; despite its name,
        /// codiceazienda is compared with that id column. An unknown id gives an empty collection.
        /// </summary>
        public ObservableCollection<Aziendeattivita> CaricaAttivita(int codiceazienda)
        {
            ObservableCollection<Aziendeattivita> lista = new ObservableCollection<Aziendeattivita>();
            Aziendeattivita nuovo;
            using (LibreriaDBContext libreriaDBContext = new())
            {
                foreach (Libreria.Model.aziendeattivita item in libreriaDBContext.aziendeattivita.Where(x=>x.IdAziende==codiceazienda ))
                {
                    nuovo = new Aziendeattivita();
                    // CopiaProprieta fills the model from the entity, so the model's properties
                    // follow the entity's.
                    GestioneDB.CopiaProprieta(item, nuovo);
                    lista.Add(nuovo);
                }
            }

            return lista;
        }

        /// <summary>
        /// Builds one summary row per grade, sex and hiring type from the company's payslips
        /// between DalMese and AlMese of AnnoCorrente. When Tipo.Codice is "T", rows are per grade
        /// and sex only. Each row sums headcount, days, hours, leave, permits, pay and overtime.
        /// </summary>
        public ObservableCollection<DatiStatisticiStampa> CaricaDatiStatistici( Model.DatiStatistici datiStatistici, DatiStatisticiVVM model )
        {
            ObservableCollection<Libreria.GestioneTabelle.Tabelle> tipiPresenze = new ObservableCollection<Libreria.GestioneTabelle.Tabelle>();
            ObservableCollection<DatiStatisticiStampa> recordsStatistica = new ObservableCollection<DatiStatisticiStampa>();

            // Carico la tabella contenente i codici presenze
            using ( Libreria.DataContext.LibreriaDBContext db = new Libreria.DataContext.LibreriaDBContext() )
            {
                // Presence codes are loaded once into an in-memory table, Id plus Tipo as text, so
                // the overtime lookup for each presence line needs no further query.
                foreach( Libreria.Model.presenzecodici rec in db.presenzecodici )
                {
                    Libreria.GestioneTabelle.Tabelle tabellaPresenze = new Libreria.GestioneTabelle.Tabelle();
                    tabellaPresenze.Id = rec.Id;
                    tabellaPresenze.Descrizione = rec.Tipo.ToString();
                    tipiPresenze.Add( tabellaPresenze );
                }

                // Carico i dipendenti
                List<int> dipendentiContati = new List<int>();

                // Competence months are encoded as year*100+month, so month 3 of AnnoCorrente
                // becomes AnnoCorrente*100+3. The range test then holds only inside one year,
                // which is why both bounds use AnnoCorrente.
                int mesecompetenzadal = datiStatistici.AnnoCorrente * 100 + datiStatistici.DalMese;
                int mesecompetenzaal = datiStatistici.AnnoCorrente * 100 + datiStatistici.AlMese;

                // Ottengo i dati
                var records = db.cedolini.Join( db.cedolinitipi,
                    Tced => Tced.IdCedoliniTipi,
                    Tcedtipi => Tcedtipi.Id,
                    ( Tced, Tcedtipi ) => new { Tced, Tcedtipi } )
                    .Where( z => z.Tcedtipi.MeseCompetenza >= mesecompetenzadal && z.Tcedtipi.MeseCompetenza <= mesecompetenzaal &&
                    z.Tced.rapportilavorovarianti.rapportilavoro.IdAzienda == datiStatistici.Azienda.Id &&
                    z.Tcedtipi.Tipo != "D" )
                    .Select( z => new
                    {
                        Id = z.Tced.Id,
                        IdRapporto = z.Tced.rapportilavorovarianti.rapportilavoro.Id,
                        IdAnagrafica = z.Tced.rapportilavorovarianti.rapportilavoro.IdAnagrafica,
                        IdCentroCosto = z.Tced.IdCentroCosto,
                        Tipo = z.Tced.cedolinitipi.Tipo,
                        IdAziendeAttivita = z.Tced.rapportilavorovarianti.IdAziendeAttivita,
                        ProgressivoAssunzione = z.Tced.rapportilavorovarianti.rapportilavoro.ProgressivoAssunzione,
                        RagionprineVane = z.Tced.rapportilavorovarianti.rapportilavoro.anagrafica.RagionprineVane,
                        Sesso = z.Tced.rapportilavorovarianti.rapportilavoro.anagrafica.Sesso,
                        DataTerminePrevista = z.Tced.rapportilavorovarianti.rapportilavoro.DataTerminePrevista,
                        IdQualifica = z.Tced.rapportilavorovarianti.IdQualifica,
                        DescrizioneQualifica = z.Tced.rapportilavorovarianti.qualifiche.Descrizione,
                        GiorniLavorati = z.Tced.GiorniLavorati,
                        GiorniRetribuiti = z.Tced.GiorniRetribuiti,
                        OreLavorate = z.Tced.OreLavorate,
                        OreCig = z.Tced.OreCig,
                        FerieMese = z.Tced.FerieMese,
                        PermessiMese = z.Tced.PermessiMese,
                        TipoMaturazioneFerie = z.Tced.rapportilavorovarianti.rapportilavoro.TipoMaturazioneFerie,
                        TipoMaturazionePermessi = z.Tced.rapportilavorovarianti.rapportilavoro.TipoMaturazionePermessi,
                        ImponibilprineVane = z.Tced.cedolinipiede.Sum( z => z.ImponibilprineVane ),
                        CompetenzeLorde = z.Tced.cedolinipiede.Sum( z => z.CompetenzeLorde ),
                    } )
                    .ToList();

                // The query above joins payslips with their types and keeps the company's payslips
                // in the month range whose type is not "D". It sums the footer columns per payslip
                // and is materialised with ToList, so the optional filters here run in memory on
                // the full range.
                if ( datiStatistici.Attivita != null )
                {
                    // With an activity chosen, only payslips of relationship variants bound to
                    // that activity remain.
                    records = records.Where( Z => datiStatistici.Attivita.Id == Z.IdAziendeAttivita ).ToList();
                }

                if ( datiStatistici.CentroCosto != null )
                {
                    // With a cost centre chosen, only payslips booked to it remain; payslips with
                    // no cost centre drop out.
                    records = records.Where( Z => datiStatistici.CentroCosto.Id == Z.IdCentroCosto ).ToList();
                }

                // With swEsclusioneMensilitaAggiuntive set, this filter and the next remove
                // payslip types "A" and "U" from the summary.
                if ( datiStatistici.swEsclusioneMensilitaAggiuntive == true )
                {
                    records = records.Where( z => z.Tipo != "A" ).ToList();
                }

                if ( datiStatistici.swEsclusioneMensilitaAggiuntive == true )
                {
                    records = records.Where( z => z.Tipo != "U" ).ToList();
                }

                // A payslip is open-ended ("I") unless bridator employment relationship has a non-null,
                // non-zero expected end date. In that case it is fixed-term ("D").
                string tipoassunzione = string.Empty;
                // Each payslip adds to exactly one summary row, which is found or created from its
                // grade, sex and hiring type.
                foreach ( var recordcedolino in records )
                {
                    // The hiring type is reset for every payslip, so one payslip's type never
                    // carries over to the next.
                    tipoassunzione = "I";
                    if ( recordcedolino.DataTerminePrevista.IsNullOrZero() == false )
                        tipoassunzione = "D";

                    // Progress text for the view, showing the hiring number and name of the
                    // payslip being summed.
                    model.Riga = recordcedolino.ProgressivoAssunzione.ToString() + " " + recordcedolino.RagionprineVane;

                    // The usual key is grade, sex and hiring type, so the same grade and sex can
                    // give two rows, one "I" and one "D".
                    DatiStatisticiStampa recordSintesi = recordsStatistica.FirstOrDefault( z => z.IdQualifica == recordcedolino.IdQualifica && z.Sesso == recordcedolino.Sesso
                        && z.TipoAssunzione == tipoassunzione );

                    // In the "T" print the hiring type is left out of the lookup. All payslips of
                    // a grade and sex then go to one row, and that row keeps the TipoAssunzione of
                    // the payslip that created it.
                    if ( datiStatistici.Tipo.Codice == "T" )
                        recordSintesi = recordsStatistica.FirstOrDefault( z => z.IdQualifica == recordcedolino.IdQualifica && z.Sesso == recordcedolino.Sesso );

                    // A new row takes its grade description and hiring type from the first payslip
                    // that reaches it.
                    if ( recordSintesi == null )
                    {
                        recordSintesi = new Model.DatiStatisticiStampa();
                        recordSintesi.IdQualifica = recordcedolino.IdQualifica;
                        recordSintesi.Sesso = recordcedolino.Sesso;
                        recordSintesi.DescrizioneQualifica = recordcedolino.DescrizioneQualifica;
                        recordSintesi.TipoAssunzione = tipoassunzione;
                        recordsStatistica.Add( recordSintesi );
                    }

                    // dipendentiContati spans the whole report, not one row. An employee whose
                    // payslips fall into two rows, for example after a change of grade, is counted
                    // only in the row reached first.
                    int trovatoIdAnagrafica = 0;
                    // The employee is counted by registry id, so two relationships of the same
                    // person count once.
                    if ( dipendentiContati.IndexOf( recordcedolino.IdAnagrafica ) < 0 )
                    {
                        trovatoIdAnagrafica = 1;
                        dipendentiContati.Add( recordcedolino.IdAnagrafica );
                    }

                    recordSintesi.NumeroDipendenti += trovatoIdAnagrafica;

                    // Days are added only when present and non-zero. The value is cast to int, so
                    // any fractional part is dropped.
                    recordSintesi.GiorniLavorati += recordcedolino.GiorniLavorati.IsNullOrZero() == false ? (int)recordcedolino.GiorniLavorati.Value : 0;
                    recordSintesi.GiorniRetribuiti += recordcedolino.GiorniRetribuiti.IsNullOrZero() == false ? (int)recordcedolino.GiorniRetribuiti.Value : 0;

                    // Hours worked and short-time hours are added only when present and non-zero.
                    if ( recordcedolino.OreLavorate.IsNullOrZero() == false )
                        recordSintesi.OreLavorate = recordSintesi.OreLavorate.AggiungiValore( recordcedolino.OreLavorate.Value );
                    if ( recordcedolino.OreCig.IsNullOrZero() == false )
                        recordSintesi.OreCig = recordSintesi.OreCig.AggiungiValore( recordcedolino.OreCig.Value );

                    // Leave taken goes to GiorniFerie when the relationship accrues leave in days
                    // ("G"), else to OreFerie. The day value is cast to int.
                    if ( recordcedolino.FerieMese.IsNullOrZero() == false )
                    {
                        if ( recordcedolino.TipoMaturazioneFerie == "G" )
                            recordSintesi.GiorniFerie = recordSintesi.GiorniFerie.AggiungiValore( (int)recordcedolino.FerieMese.Value );
                        else
                            recordSintesi.OreFerie = recordSintesi.OreFerie.AggiungiValore( recordcedolino.FerieMese.Value );
                    }

                    // Permits follow the same rule as leave, using TipoMaturazionePermessi.
                    if ( recordcedolino.PermessiMese.IsNullOrZero() == false )
                    {
                        if ( recordcedolino.TipoMaturazionePermessi == "G" )
                            recordSintesi.GiorniPermessi = recordSintesi.GiorniPermessi.AggiungiValore( (int)recordcedolino.PermessiMese.Value );
                        else
                            recordSintesi.OrePermessi = recordSintesi.OrePermessi.AggiungiValore( recordcedolino.PermessiMese.Value );
                    }

                    // Gross pay and ImponibilprineVane are the per-payslip sums of the footer rows
                    // that the query computed.
                    if ( recordcedolino.CompetenzeLorde.IsNullOrZero() == false )
                        recordSintesi.CompetenzeLorde = recordSintesi.CompetenzeLorde.AggiungiValore( recordcedolino.CompetenzeLorde.Value );
                    if ( recordcedolino.ImponibilprineVane.IsNullOrZero() == false )
                        recordSintesi.ImponibilprineVane = recordSintesi.ImponibilprineVane.AggiungiValore( recordcedolino.ImponibilprineVane.Value );

                    // Carico le ore di straordinario
                    List<presenze> records1 = db.presenze.Where( z => z.IdCedolini == recordcedolino.Id && z.IdCodicePresenza != null ).ToList();

                    // One query per payslip reads its presence lines that have a presence code;
                    // these lines are the source of the overtime total.
                    if ( records1 != null )
                    {
                        foreach ( presenze record in records1 )
                        {
                            // The code is resolved against the table loaded at the start. Only
                            // lines whose code's Tipo text is "21" and whose value is non-zero add
                            // to OreStraordinarie.
                            Libreria.GestioneTabelle.Tabelle conf = tipiPresenze.FirstOrDefault( z => z.Id == record.IdCodicePresenza );
                            if ( conf != null && conf.Descrizione == "21" )
                            {
                                if ( record.Valore.IsNullOrZero() == false )
                                    recordSintesi.OreStraordinarie = recordSintesi.OreStraordinarie.AggiungiValore( record.Valore );
                            }
                        }
                    }
                }
            }

            // The summary rows are returned in the order in which they were first created.
            ObservableCollection<DatiStatisticiStampa> risultato = new ObservableCollection<DatiStatisticiStampa>( recordsStatistica );
            return risultato;
        }

        /// <summary>
        /// Revalues the fund held at 31/12 up to month mesecalcolo with the year's coefficients.
        /// Without advances the whole fund takes the coefficient of mesecalcolo. With advances,
        /// each month's advance before mesecalcolo takes that month's coefficient, and what remains
        /// takes the coefficient of mesecalcolo. The caller passes a non-zero fund, and mesecalcolo
        /// must be a valid index of CoefficientiRivalutazione.
        /// </summary>
        private decimal? CalcoloRivalutazione(DatiVariabili dativigenti, decimal? Accantonamento3112, List<Anticipazioni> listaanticipazioni, int mesecalcolo)
        {
            // Example without advances: a fund of 10000 with coefficient 1.02 gives 10000*0.02 =
            // 200.00, which is the result when tot is 0.
            decimal riv = Math.Round(Accantonamento3112.Value * (dativigenti.CoefficientiRivalutazione[mesecalcolo] - 1), 2);
            var tot = listaanticipazioni.Sum(x => x.Importo);
            // tot covers every advance passed in, including those of month mesecalcolo itself. The
            // loop below stops before that month, so such advances start the recalculation but are
            // not subtracted from the fund.
            if (tot != 0)
            {
                riv = 0;
                decimal Imptogliere = FunzioniNumeriche.ToDecimal(Accantonamento3112);
                // Example: a fund of 10000, an advance of 2000 in month 3 with coefficient 1, and
                // mesecalcolo 6 with 1.02. Month 3 gives 2000*0.00375 = 7.50. The remaining 8000
                // gives 160.00, for a total of 167.50.
                for (int mese = 1; mese < mesecalcolo; mese++)
                    {
                        decimal impmese = Libreria.FunzioniNumeriche.ToDecimal(listaanticipazioni.Where(x => x.Mese == mese).Sum(z => z.Importo));
                        // An advance larger than what remains of the fund is capped, so
                        // Imptogliere never goes below zero.
                        if (impmese > Imptogliere)
                            impmese = Imptogliere;
                        if (impmese != 0)
                        {
                            decimal coeff = dativigenti.CoefficientiRivalutazione[mese];
                            // By that formula month 4 becomes 1.005.
                            if (coeff <= 1) //piccolo correttivo per arrivare a fine anno ad uno max 1.015
                                coeff = ((decimal)0.00125 * mese) + 1;
                            riv += Math.Round(impmese * (coeff - 1), 2);
                            Imptogliere -= impmese;
                        }
                    }
                    // Whatever the advances did not consume is revalued as a whole at the
                    // coefficient of the target month.
                    if (Imptogliere > 0)
                        riv += Math.Round(Imptogliere * (dativigenti.CoefficientiRivalutazione[mesecalcolo] - 1), 2);
            }
            return riv;
        }

        #region Valorizzazione ratei
        /// <summary>
        /// The accruals of each employment relationship of the company, for the types "V"
        /// (matured from DalMese to AlMese), "A" and "M" (still due after AlMese's payslip), with
        /// the severance fund at 31/12 of last year, its revaluation to AlMese and this year's
        /// advances.
        /// </summary>
        internal ObservableCollection<ValorizzazioneRateiStampa> CaricaValorizzazione(Model.DatiStatistici dati, DatiStatisticiVVM model)
        {
            // DatiVariabili for AnnoCorrente and AlMese supplies the revaluation coefficients that
            // CalcoloRivalutazione reads by month.
            DatiVariabili dativariabili = new DatiVariabili(dati.AnnoCorrente, dati.AlMese);
            List<RapportoRatei> rapporti = LeggiRapportiRatei(dati, model);
            List<ValorizzazioneRateiStampa> righe = new List<ValorizzazioneRateiStampa>();
            foreach (RapportoRatei rapporto in rapporti)
            {
                // The print type dati.Tipo.Codice ("V", "A" or "M") decides in ValorizzaRatei
                // whether accruals or balances are valued.
                ValorizzazioneRateiStampa riga = ValorizzaRatei(rapporto, dati.Tipo.Codice, dati.DalMese, dati.AlMese, dati.swValorizzazioneAlMese);
                riga.Accantonamento3112 = rapporto.Accantonamento3112;
                // The revaluation is computed only for relationships with a non-zero fund at
                // 31/12; for the rest Rivalutazione stays at its default.
                if (!rapporto.Accantonamento3112.IsNullOrZero())
                {
                    // Only non-zero advances up to AlMese are passed in, one entry per payslip
                    // month, and CalcoloRivalutazione sums them by month.
                    List<Anticipazioni> anticipazioni = rapporto.Cedolini.Where(c => c.Mese <= dati.AlMese && c.AnticipiTfr != 0)
                                                                        .Select(c => new Anticipazioni() { Mese = c.Mese, Importo = c.AnticipiTfr }).ToList();
                    riga.Rivalutazione = CalcoloRivalutazione(dativariabili, rapporto.Accantonamento3112, anticipazioni, dati.AlMese);
                }
                righe.Add(riga);
            }
            // The row order is recomputed from the relationship data; rows are matched back to
            // their relationship through IdRapportiLavoro.
            return new ObservableCollection<ValorizzazioneRateiStampa>(OrdinaRatei(righe, rapporti, dati, r => r.IdRapportiLavoro));
        }

        /// <summary>
        /// The accruals used (leave and permits taken, 13th and 14th months paid) from DalMese to
        /// AlMese, with their employer contributions.
        /// </summary>
        internal ObservableCollection<ValorizzazioneRateiGoduti> CaricaGoduti(Model.DatiStatistici dati, DatiStatisticiVVM model)
        {
            // This reads the same relationships and payslips as the valuation print, so the
            // activity, cost centre and dismissal filters apply the same way.
            List<RapportoRatei> rapporti = LeggiRapportiRatei(dati, model);
            List<ValorizzazioneRateiGoduti> righe = new List<ValorizzazioneRateiGoduti>();
            foreach (RapportoRatei rapporto in rapporti)
            {
                // The type is fixed to "G", so ValorizzaRatei values what was taken in
                // DalMese..AlMese. It returns early without the severance and INAIL fields.
                ValorizzazioneRateiStampa valori = ValorizzaRatei(rapporto, "G", dati.DalMese, dati.AlMese, dati.swValorizzazioneAlMese);
                ValorizzazioneRateiGoduti riga = new ValorizzazioneRateiGoduti();
                // The matching properties are copied into the "used" print model.
                GestioneDB.CopiaProprieta(valori, riga);
                righe.Add(riga);
            }
            return new ObservableCollection<ValorizzazioneRateiGoduti>(OrdinaRatei(righe, rapporti, dati, r => r.IdRapportiLavoro));
        }

        /// <summary>
        /// Rows in the print order chosen ("P" by hiring number, else by name), by cost centre and
        /// grade first when the print groups by them.
        /// </summary>
        private static IEnumerable<T> OrdinaRatei<T>(List<T> righe, List<RapportoRatei> rapporti, Model.DatiStatistici dati, Func<T, int> idrapporto)
        {
            // Each row is linked back to its relationship with First, which throws when no
            // relationship has the id. Rows built from rapporti always find theirs. The search is
            // linear and runs on every comparison.
            Func<T, RapportoRatei> rapporto = r => rapporti.First(x => x.IdRapportiLavoro == idrapporto(r));
            // Without grouping, the constant key leaves the order to the ThenBy below.
            IOrderedEnumerable<T> ordine = dati.swCentroCostoQualifica
                ? righe.OrderBy(r => rapporto(r).CentroCosto).ThenBy(r => rapporto(r).Qualifica)
                : righe.OrderBy(r => 0);
            // "P" sorts by hiring number; any other code, or no choice at all, sorts by name.
            if (dati.OrdineStampa != null && dati.OrdineStampa.Codice == "P")
                return ordine.ThenBy(r => rapporto(r).ProgressivoAssunzione);
            return ordine.ThenBy(r => rapporto(r).RagionprineVane);
        }

        /// <summary>
        /// The company's payslips of the year up to AlMese, by relationship, narrowed to the
        /// activity and cost centre chosen; with swEsclusioneLicenziati a relationship that ends
        /// by AlMese is left out.
        /// </summary>
        private List<RapportoRatei> LeggiRapportiRatei(Model.DatiStatistici dati, DatiStatisticiVVM model)
        {
            // The range starts in January whatever DalMese is, because balances and
            // 13th/14th-month units need every payslip of the year. ValorizzaRatei narrows to
            // DalMese where needed.
            int mesedal = dati.AnnoCorrente * 100 + 1;
            int meseal = dati.AnnoCorrente * 100 + dati.AlMese;
            // The last day of AlMese, found as the first day of the next month minus one day: for
            // AlMese 2 it is the last day of February, in a leap year or not.
            DateTime finemese = new DateTime(dati.AnnoCorrente, dati.AlMese, 1).AddMonths(1).AddDays(-1);
            List<RapportoRatei> rapporti = new List<RapportoRatei>();
            using (LibreriaDBContext db = new LibreriaDBContext())
            {
                // The command timeout is raised to 500 seconds for this wide query.
                db.Database.SetCommandTimeout(500);
                // The projection brings, per payslip, the relationship, that year's annual data,
                // the grade's contribution rows, the INAIL years of its position and the first
                // footer row. AsNoTracking keeps these read-only entities out of the change
                // tracker.
                var records = (from cedolino in db.cedolini
                               where cedolino.rapportilavorovarianti.rapportilavoro.IdAzienda == dati.Azienda.Id
                                  && cedolino.cedolinitipi.MeseCompetenza >= mesedal && cedolino.cedolinitipi.MeseCompetenza <= meseal
                               select new
                               {
                                   Cedolino = cedolino,
                                   cedolino.cedolinitipi.MeseCompetenza,
                                   IdAttivita = cedolino.rapportilavorovarianti.IdAziendeAttivita,
                                   Rapporto = cedolino.rapportilavorovarianti.rapportilavoro,
                                   cedolino.rapportilavorovarianti.rapportilavoro.anagrafica.RagionprineVane,
                                   DatiAnnuali = cedolino.rapportilavorovarianti.rapportilavoro.rapportilavorodatiannuali.FirstOrDefault(x => x.Anno == dati.AnnoCorrente),
                                   CentroCosto = cedolino.centricosto.Descrizione,
                                   Qualifica = cedolino.rapportilavorovarianti.qualifiche.Descrizione,
                                   cedolino.rapportilavorovarianti.contratti.NumeroMensilita,
                                   Contributi = cedolino.rapportilavorovarianti.qualifiche.qualifichecontributi.ToList(),
                                   Inail = cedolino.aziendeinailposizioni.aziendeinailposizionianno.ToList(),
                                   Piede = cedolino.cedolinipiede.FirstOrDefault(),
                               }).AsNoTracking().ToList();

                // These filters run in memory after the query. The activity and cost centre
                // filters act per payslip, so a relationship can keep only some of its months.
                if (dati.Attivita != null)
                    records = records.Where(z => z.IdAttivita == dati.Attivita.Id).ToList();
                if (dati.CentroCosto != null)
                    records = records.Where(z => z.Cedolino.IdCentroCosto == dati.CentroCosto.Id).ToList();
                // With swEsclusioneLicenziati, a relationship dismissed on or before the last day
                // of AlMese is dropped. One dismissed later, or never, stays.
                if (dati.swEsclusioneLicenziati)
                    records = records.Where(z => z.Rapporto.DataLicenziamento == null || z.Rapporto.DataLicenziamento > finemese).ToList();

                // Processing by competence month keeps each relationship's Cedolini list in month
                // order. It also lets the last payslip set the grade, cost centre and contract.
                foreach (var record in records.OrderBy(z => z.MeseCompetenza))
                {
                    // The first payslip of a relationship creates its entry; later payslips add
                    // months to it.
                    RapportoRatei rapporto = rapporti.FirstOrDefault(x => x.IdRapportiLavoro == record.Rapporto.Id);
                    if (rapporto == null)
                    {
                        // Progress text is set once per relationship, when its entry is created.
                        model.Riga = record.Rapporto.ProgressivoAssunzione.ToString() + " " + record.RagionprineVane;
                        // Without annual data for the year, MesiQuattordicesima comes from a null
                        // value and Accantonamento3112 stays null, so no revaluation is made for
                        // it.
                        rapporto = new RapportoRatei()
                        {
                            IdRapportiLavoro = record.Rapporto.Id,
                            RagionprineVane = record.RagionprineVane,
                            ProgressivoAssunzione = record.Rapporto.ProgressivoAssunzione,
                            swFerieGiorni = record.Rapporto.TipoMaturazioneFerie == "G",
                            swPermessiGiorni = record.Rapporto.TipoMaturazionePermessi == "G",
                            MesiQuattordicesima = FunzioniNumeriche.ToDecimal(record.DatiAnnuali?.MesiQuattordicesima),
                            Accantonamento3112 = record.DatiAnnuali?.AccantonamentoAzienda,
                        };
                        rapporti.Add(rapporto);
                    }
                    // Grade, cost centre and contract are those of the latest payslip.
                    rapporto.CentroCosto = record.CentroCosto;
                    rapporto.Qualifica = record.Qualifica;
                    // A contract with no NumeroMensilita counts as 0, so ValorizzaRatei then
                    // accrues no 14th month.
                    rapporto.NumeroMensilita = record.NumeroMensilita ?? 0;

                    cedolini c = record.Cedolino;
                    // The month is taken from MeseCompetenza % 100; the year is AnnoCorrente,
                    // since the query kept only that year.
                    DateTime iniziomese = new DateTime(dati.AnnoCorrente, record.MeseCompetenza % 100, 1);
                    // The employer's rates in force at the month (the latest start not after it).
                    qualifichecontributi contributi = record.Contributi.Where(z => z.Decorrenza <= iniziomese).OrderBy(z => z.Decorrenza).LastOrDefault();
                    // The INAIL rate of the latest year not after this one, less its reductions.
                    aziendeinailposizionianno inail = record.Inail.Where(z => z.Anno <= dati.AnnoCorrente && !z.Tasso.IsNullOrZero()).OrderBy(z => z.Anno).LastOrDefault();
                    // Example: a rate of 20 with a 10% relief gives 18, and a further 15%
                    // reduction gives 15.3. The rate is used per thousand in ValorizzaRatei.
                    decimal tassoinail = 0;
                    if (inail != null)
                    {
                        tassoinail = inail.Tasso.Value;
                        if (!inail.AgevolazionePerc.IsNullOrZero())
                            tassoinail = tassoinail * (100 - inail.AgevolazionePerc.Value) / 100;
                        if (!inail.RiduzioneL1472013.IsNullOrZero())
                            tassoinail = tassoinail * (100 - inail.RiduzioneL1472013.Value) / 100;
                    }
                    // Each payslip becomes one CedolinoRatei. AnticipiTfr sums advances and
                    // payments on account of the severance. AliquotaContributi is the sum of the
                    // seven employer rates in force, or 0 when the grade has no rate dated on or
                    // before the month.
                    rapporto.Cedolini.Add(new CedolinoRatei()
                    {
                        Mese = record.MeseCompetenza % 100,
                        CoefficienteFerie = FunzioniNumeriche.ToDecimal(c.CoefficienteFerie),
                        FerieMese = FunzioniNumeriche.ToDecimal(c.FerieMese),
                        FerieResidueMese = FunzioniNumeriche.ToDecimal(c.FerieResidueMese),
                        CoefficientePermessi = FunzioniNumeriche.ToDecimal(c.CoefficientePermessi),
                        PermessiMese = FunzioniNumeriche.ToDecimal(c.PermessiMese),
                        PermessiResiduiMese = FunzioniNumeriche.ToDecimal(c.PermessiResiduiMese),
                        CoefficienteMensilita = FunzioniNumeriche.ToDecimal(c.CoefficienteMensilita),
                        TredicesimaMese = FunzioniNumeriche.ToDecimal(c.TredicesimaMese),
                        QuattordicesimaMese = FunzioniNumeriche.ToDecimal(c.QuattordicesimaMese),
                        RetribuzioneOraria = FunzioniNumeriche.ToDecimal(c.RetribuzioneOraria),
                        RetribuzioneGiornaliera = FunzioniNumeriche.ToDecimal(c.RetribuzioneGiornaliera),
                        RetribuzioneMensile = FunzioniNumeriche.ToDecimal(c.RetribuzioneMensile),
                        AccantonamentoTfrAzienda = FunzioniNumeriche.ToDecimal(record.Piede?.AccantonamentoTfrAzienda),
                        AccantonamentoTfrFondo = FunzioniNumeriche.ToDecimal(record.Piede?.AccantonamentoTfrFondo),
                        AnticipiTfr = FunzioniNumeriche.ToDecimal(record.Piede?.AnticipiTfr) + FunzioniNumeriche.ToDecimal(record.Piede?.AccontiTfr),
                        ImponibileInail = FunzioniNumeriche.ToDecimal(record.Piede?.ImponibilprineVane),
                        AliquotaContributi = contributi == null ? 0 : FunzioniNumeriche.ToDecimal(contributi.CtrIvs) + FunzioniNumeriche.ToDecimal(contributi.CtrDs)
                            + FunzioniNumeriche.ToDecimal(contributi.CtrTfr) + FunzioniNumeriche.ToDecimal(contributi.CtrCuaf) + FunzioniNumeriche.ToDecimal(contributi.CtrCig)
                            + FunzioniNumeriche.ToDecimal(contributi.CtrMalattia) + FunzioniNumeriche.ToDecimal(contributi.CtrMaternita),
                        TassoInail = tassoinail,
                        swTfrErogato = c.swErogazioneTfr == true,
                    });
                }
            }
            return rapporti;
        }

        /// <summary>
        /// Values one relationship's accruals up to almese. "A" and "M": the leave and permit
        /// balances after the last payslip, and the 13th and 14th-month units accrued and not yet
        /// paid, at that payslip's pay. "V": what each payslip from dalmese accrues; "G": what it
        /// uses up; each at its own pay, or at the last one's with valorizzazionealmese. Leave and
        /// permits are valued at the daily pay when they accrue in days, else at the hourly pay; a
        /// 13th or 14th-month unit is a twelfth of the monthly pay; the 14th month accrues only
        /// with more than 13 monthly payments. The accruals bear the employer's contributions, the
        /// severance share (a 13.5th) and INAIL; the severance accrued, INAIL on the pay and the
        /// severance advances are those of the months valued.
        /// </summary>
        internal static ValorizzazioneRateiStampa ValorizzaRatei(RapportoRatei rapporto, string tipo, int dalmese, int almese, bool valorizzazionealmese)
        {
            // The identity fields are set first, so a relationship with nothing to value still
            // yields a printable row.
            ValorizzazioneRateiStampa riga = new ValorizzazioneRateiStampa()
            {
                IdRapportiLavoro = rapporto.IdRapportiLavoro,
                RagionprineVaneDipendente = rapporto.RagionprineVane,
                CentroCosto = rapporto.CentroCosto,
                Qualifica = rapporto.Qualifica,
            };
            // Payslips after almese are ignored, so the same data can be valued at any month of
            // the year.
            List<CedolinoRatei> cedolini = rapporto.Cedolini.Where(c => c.Mese <= almese).OrderBy(c => c.Mese).ToList();
            CedolinoRatei ultimo = cedolini.LastOrDefault();
            // Without payslips up to almese, every amount stays at its default.
            if (ultimo == null)
                return riga;
            // "A" and "M" value balances as of the last payslip; every other type values the
            // months in the period one by one.
            bool residui = tipo == "A" || tipo == "M";
            // The 14th month accrues only on contracts with more than 13 monthly payments.
            bool quattordicesima = rapporto.NumeroMensilita > 13;
            // Balances look at the whole year up to almese; "V" and "G" look only at months from
            // dalmese.
            List<CedolinoRatei> periodo = residui ? cedolini : cedolini.Where(c => c.Mese >= dalmese).ToList();
            decimal ferie = 0, permessi = 0, tredicesima = 0, mesi14 = 0, contributi = 0, inailratei = 0;

            if (residui)
            {
                // Example: 10 days of leave left at a daily pay of 100 give 1000; with leave in
                // hours the hourly pay is used instead.
                ferie = ultimo.FerieResidueMese * Tariffa(ultimo, rapporto.swFerieGiorni);
                permessi = ultimo.PermessiResiduiMese * Tariffa(ultimo, rapporto.swPermessiGiorni);
                // Units accrued minus units paid, over all months, at the last monthly pay.
                // Example: six months with coefficient 1, none paid, and a monthly pay of 1200
                // give 6*1200/12 = 600.
                tredicesima = cedolini.Sum(c => c.CoefficienteMensilita - c.TredicesimaMese) * ultimo.RetribuzioneMensile / 12;
                if (quattordicesima)
                    mesi14 = (rapporto.MesiQuattordicesima + cedolini.Sum(c => c.CoefficienteMensilita - c.QuattordicesimaMese)) * ultimo.RetribuzioneMensile / 12;
                decimal ratei = ferie + permessi + tredicesima + mesi14;
                // Contributions are a percentage of all the balances, and INAIL is per thousand,
                // both at the last payslip's rates.
                contributi = ratei * ultimo.AliquotaContributi / 100;
                inailratei = ratei * ultimo.TassoInail / 1000;
            }
            else
            {
                bool goduti = tipo == "G";
                foreach (CedolinoRatei c in periodo)
                {
                    // With valorizzazionealmese, every month is valued at the last payslip's pay
                    // and rates rather than at its own.
                    CedolinoRatei paga = valorizzazionealmese ? ultimo : c;
                    // "G" values what was taken in the month (FerieMese, PermessiMese, 13th and
                    // 14th paid); "V" values what the month accrued.
                    decimal f = (goduti ? c.FerieMese : c.CoefficienteFerie) * Tariffa(paga, rapporto.swFerieGiorni);
                    decimal p = (goduti ? c.PermessiMese : c.CoefficientePermessi) * Tariffa(paga, rapporto.swPermessiGiorni);
                    decimal t = (goduti ? c.TredicesimaMese : c.CoefficienteMensilita) * paga.RetribuzioneMensile / 12;
                    // For "G" the 14th month paid is valued whatever the number of monthly
                    // payments; for "V" it accrues only when quattordicesima holds.
                    decimal q = goduti ? c.QuattordicesimaMese * paga.RetribuzioneMensile / 12
                                       : quattordicesima ? c.CoefficienteMensilita * paga.RetribuzioneMensile / 12 : 0;
                    ferie += f;
                    permessi += p;
                    tredicesima += t;
                    mesi14 += q;
                    // Contributions and INAIL are computed month by month at that month's rates,
                    // then summed.
                    contributi += (f + p + t + q) * paga.AliquotaContributi / 100;
                    inailratei += (f + p + t + q) * paga.TassoInail / 1000;
                }
            }

            // Rounding is done once on the totals, not per month, so the printed parts can differ
            // by cents from the sum of rounded months.
            riga.RateoFerie = Math.Round(ferie, 2);
            riga.RateoPermessi = Math.Round(permessi, 2);
            riga.Ratei13ma = Math.Round(tredicesima, 2);
            riga.Ratei14ma = Math.Round(mesi14, 2);
            riga.ContributiRatei = Math.Round(contributi, 2);
            // The "used" print ends here, with contributions but without the severance share,
            // INAIL or fund figures.
            if (tipo == "G")
            {
                riga.Totale = riga.RateoFerie + riga.RateoPermessi + riga.Ratei13ma + riga.Ratei14ma + riga.ContributiRatei;
                return riga;
            }
            // The severance share is the accrued total divided by 13.5, rounded after the
            // division. Example: 1350 of accruals gives 100.00.
            riga.AccantonamentoTFRRatei = Math.Round((ferie + permessi + tredicesima + mesi14) / 13.5m, 2);
            riga.InailRatei = Math.Round(inailratei, 2);
            // The fund accruals and INAIL on the taxable pay cover only the months valued. For "A"
            // and "M" these are all months up to almese.
            riga.AccantonamentoTFRAzienda = periodo.Sum(c => c.AccantonamentoTfrAzienda);
            riga.AccantonamentoTFRFondo = periodo.Sum(c => c.AccantonamentoTfrFondo);
            riga.Inail = Math.Round(periodo.Sum(c => c.ImponibileInail * c.TassoInail / 1000), 2);
            // Advances cover every month up to almese whatever dalmese is, and swTfrErogato is set
            // if any such payslip paid the severance out.
            riga.AnticipiAnno = cedolini.Sum(c => c.AnticipiTfr);
            riga.swTfrErogato = cedolini.Any(c => c.swTfrErogato);
            // The total adds the rounded parts, so it matches the printed figures exactly.
            riga.Totale = riga.RateoFerie + riga.RateoPermessi + riga.Ratei13ma + riga.Ratei14ma + riga.ContributiRatei + riga.AccantonamentoTFRRatei + riga.InailRatei;
            return riga;
        }

        /// <summary>The pay of one unit of leave or permits: daily when they accrue in days, else hourly.</summary>
        private static decimal Tariffa(CedolinoRatei cedolino, bool giorni)
        {
            return giorni ? cedolino.RetribuzioneGiornaliera : cedolino.RetribuzioneOraria;
        }
        #endregion

        /// <summary>
        /// Builds one DatiBiennali row per relationship of the company active in AnnoCorrente whose
        /// grade maps to a category and which has a level. Each row carries sex, disability,
        /// hiring, dismissal, part-time, promotion, transformation, initial pay, hours and
        /// overtime.
        /// </summary>
        internal ObservableCollection<DatiBiennali> CaricaDatiBiennali(DatiStatisticiVVM model)
        {
            DateTime datainizioanno = new DateTime(model.DatiStatisticiCorrente.AnnoCorrente, 1, 1);
            DateTime datafineanno = new DateTime(model.DatiStatisticiCorrente.AnnoCorrente, 12, 31);
            DateTime datainizioannoprec = new DateTime(model.DatiStatisticiCorrente.AnnoCorrente - 1, 1, 1);
            DateTime datafineannoprec = new DateTime(model.DatiStatisticiCorrente.AnnoCorrente - 1, 12, 31);
            // dati is the same object as model.DatiStatisticiCorrente; both names are used below.
            DatiStatistici.Model.DatiStatistici dati = model.DatiStatisticiCorrente;

            ObservableCollection<DatiBiennali> risultato = new ObservableCollection<DatiBiennali>();

            LibreriaPaghe.DatiVariabili dativariabili = new LibreriaPaghe.DatiVariabili(dati.AnnoCorrente, dati.MeseCorrente);
            // minimipre is overwritten for each variant that qualifies for the initial pay.
            LibreriaPaghe.CalcolaMinimi.Model.Minimi minimipre = new LibreriaPaghe.CalcolaMinimi.Model.Minimi();

            using (LibreriaDBContext c = new LibreriaDBContext())
            {
                c.Database.SetCommandTimeout(500);
                // The relationships are those hired by the end of AnnoCorrente and not dismissed
                // before its start. Each brings its variants, the variants' payslips of
                // AnnoCorrente and those payslips' presence lines.
                var lista = from rapporto in c.rapportilavoro
                            where rapporto.IdAzienda == model.DatiStatisticiCorrente.Azienda.Id &&
                                 rapporto.DataAssunzione.Year <= model.DatiStatisticiCorrente.AnnoCorrente &&
                                 (rapporto.DataLicenziamento == null ||
                                 rapporto.DataLicenziamento >= datainizioanno)
                            select new
                            {
                                Rapporto = rapporto,
                                Anagrafica = rapporto.anagrafica,
                                Attivita = from attivita in rapporto.rapportilavorovarianti
                                           select new
                                           {
                                               Id = attivita.Id,
                                               Decorrenza = attivita.Decorrenza,
                                               OrePartTime = attivita.OrePartTime,
                                               DataFine = attivita.DataFine,
                                               TipologiaUnilav = attivita.TipologiaUnilav,
                                               CodiceLivello = attivita.livelli.Codice,
                                               Qualifica = attivita.qualifiche.QualificaAssicurativa,
                                               CodiceCNEL = attivita.contratti.CodiceCNEL,
                                               NumeroMensilita = attivita.contratti.NumeroMensilita,
                                               OreSettimanali = attivita.contratti.OreSettimanali,
                                               Cedolini = from cedolini in attivita.cedolini
                                                          where cedolini.cedolinitipi.MeseCompetenza / 100 == model.DatiStatisticiCorrente.AnnoCorrente
                                                          select new
                                                          {
                                                              Cedolino = cedolini,
                                                              Presenze = from presenze in cedolini.presenze
                                                                         select new
                                                                         {
                                                                             Presenza = presenze,
                                                                             CodicePresenza = presenze.presenzecodici
                                                                         }
                                                          }
                                           }
                            };





                foreach (var rapporto in lista)
                {
                    // The base variant is the one with the latest start not after 31 December;
                    // relationships whose variants all start later are skipped.
                    var attivitabase = rapporto.Attivita.Where(o => o.Decorrenza <= datafineanno)
                                                        .OrderByDescending(o => o.Decorrenza).FirstOrDefault();

                    if (attivitabase != null)
                    {
                        string qualifica = string.Empty;
                        switch (attivitabase.Qualifica)
                        {
                            case "3":
                            case "9":
                                qualifica = "D";
                                break;
                            case "5":
                                qualifica = "A";
                                break;
                            case "1":
                            case "O":
                            case "W":
                                qualifica = "O";
                                break;
                            case "2":
                            case "Y":
                            case "R":
                                qualifica = "I";
                                break;
                            case "Q":
                                qualifica = "Q";
                                break;
                        }

                        // A row is written only when the grade maps to a category and the base
                        // variant has a level code.
                        if (!string.IsNullOrEmpty(qualifica) && attivitabase.CodiceLivello != null)
                        {

                            DatiBiennali riga = new DatiBiennali();
                            riga.IdRapporto = rapporto.Rapporto.Id;
                            riga.Qualifica = qualifica;
                            // swDisabile is only ever set to true here, never cleared.
                            if (rapporto.Anagrafica.swInabile.GetValueOrDefault()) riga.swDisabile = true;
                            riga.Livello = attivitabase.CodiceLivello;
                            riga.Sesso = rapporto.Anagrafica.Sesso;

                            // For a dismissal within AnnoCorrente the UniEmens dismissal type is
                            // printed, with "9" when it is empty.
                            if (rapporto.Rapporto.DataLicenziamento != null &&
                                rapporto.Rapporto.DataLicenziamento.Value.Year == model.DatiStatisticiCorrente.AnnoCorrente)
                            {
                                riga.LicenziamentoAnno = rapporto.Rapporto.TipoLicenziamentoUniemens;
                                if (string.IsNullOrEmpty(riga.LicenziamentoAnno)) riga.LicenziamentoAnno = "9";
                            }

                            if (rapporto.Rapporto.DataAssunzione.Year == model.DatiStatisticiCorrente.AnnoCorrente) riga.swAssuntoAnno = true;
                            riga.CCNL = attivitabase.CodiceCNEL;
                            // Part-time means part-time hours are set and fewer than the
                            // contract's weekly hours; with no contract hours the comparison is
                            // false.
                            if (Libreria.FunzioniNumeriche.ToDecimal(attivitabase.OrePartTime) != 0 &&
                                attivitabase.OrePartTime < attivitabase.OreSettimanali)
                                riga.swPT = true;

                            // The hiring type is "D" when an expected end date is set, except for
                            // grade category "A", which stays "I".
                            riga.TipoAssunzione = "I";
                            if (!Libreria.FunzioniNumeriche.IsNullOrZero(rapporto.Rapporto.DataTerminePrevista) && qualifica != "A")
                                riga.TipoAssunzione = "D";

                            // A promotion is flagged when the variant before the base one has a
                            // different level code.
                            var attivitaprec = rapporto.Attivita.Where(o => o.Decorrenza < attivitabase.Decorrenza)
                                                   .OrderByDescending(o => o.Decorrenza).FirstOrDefault();
                            if (attivitaprec != null)
                            {
                                if (attivitaprec.CodiceLivello != attivitabase.CodiceLivello) riga.swPromozione = true;
                            }


                            attivitaprec = null;
                            // Walks the variants by start date. For each variant after the first
                            // that is open or ends in AnnoCorrente, it compares the previous
                            // variant's part-time status with the base variant's swPT. A change
                            // gives "PT-TP" or "TP-PT", and a later match overwrites an earlier
                            // one.
                            foreach (var attivita in rapporto.Attivita.OrderBy(o => o.Decorrenza))
                            {
                                if (attivitaprec != null &&
                                    (attivita.DataFine == null ||
                                    attivita.DataFine.Value.Year == model.DatiStatisticiCorrente.AnnoCorrente))
                                {
                                    if (Libreria.FunzioniNumeriche.ToDecimal(attivitaprec.OrePartTime)!= 0  &&
                                        attivitaprec.OrePartTime < attivitaprec.OreSettimanali)
                                    {
                                        if (!riga.swPT)
                                            riga.Trasformazione = "PT-TP";
                                    }
                                    else
                                    {
                                        if (riga.swPT)
                                            riga.Trasformazione = "TP-PT";
                                    }
                                }
                                attivitaprec = attivita;
                            }

                            attivitaprec = null;
                            // Runs after the part-time pass, so "TD-TI" replaces any part-time
                            // transformation. It applies to an open-ended row when an earlier
                            // variant has one of the two UNILAV types, and only for variants that
                            // are open or end in AnnoCorrente.
                            foreach (var attivita in rapporto.Attivita.OrderBy(o => o.Decorrenza))
                            {
                                if (attivitaprec != null &&
                                    (attivita.DataFine == null ||
                                    attivita.DataFine.Value.Year == model.DatiStatisticiCorrente.AnnoCorrente))
                                {
                                    if (riga.TipoAssunzione == "I" && 
                                       (attivitaprec.TipologiaUnilav == "A.02.00" || attivitaprec.TipologiaUnilav == "A.02.01"))
                                        riga.Trasformazione = "TD-TI" ;
                                }
                                attivitaprec = attivita;
                            }


                            // Every variant is visited, not only the base one, both for the
                            // initial pay and for summing the year's hours.
                            foreach (var attivita in rapporto.Attivita)
                            {                                
                                if (attivita.Decorrenza<= datafineannoprec &&
                                    attivita.DataFine>= datafineannoprec)
                                {
                                    // Retribuzione di riferimento dell'anno precedente, calcolata
                                    // sulla variante con mese 1; se più varianti coprono
                                    // il 31 dicembre dell'anno prima, vince l'ultima iterata. Una
                                    // variante con DataFine nulla non soddisfa mai il confronto e
                                    // non produce retribuzione iniziale.
                                    minimipre = CalcolaMinimi.Calcola(attivita.Id, LibreriaPaghe.CalcolaMinimi.TipoCalcolo.Attivita, dati.AnnoCorrente - 1, 1, null);
                                    // NumeroMensilita must be set on such a variant; Value is read
                                    // without a check. Example: a monthly pay of 2000 over 14
                                    // payments gives 28000.
                                    riga.RetribuzioneIniziale = minimipre.RetribuzioneMensile * attivita.NumeroMensilita.Value;
                                }
                                // Hours worked come from every payslip of AnnoCorrente across all
                                // of the relationship's variants.
                                foreach (var cedolino in attivita.Cedolini)
                                {
                                    riga.OreLavorate += Libreria.FunzioniNumeriche.ToDecimal(cedolino.Cedolino.OreLavorate);
                                    if (cedolino.Presenze != null)
                                    {
                                        foreach (var presenza in cedolino.Presenze)
                                        {
                                            // Overtime comes from presence lines whose code has
                                            // Tipo 21, compared here as a number.
                                            if (presenza.CodicePresenza != null && presenza.CodicePresenza.Tipo==21)
                                            {
                                                riga.OreStraordinarie += Libreria.FunzioniNumeriche.ToDecimal(presenza.Presenza.Valore);
                                            }
                                        }
                                    }
                                }



                            }

                            risultato.Add(riga);
                        }
                    }
                }


            }

            return risultato;

        }

		/// <summary>
		/// Groups, for the year before AnnoCorrente, the taxable pay of relationships already hired
		/// before AnnoCorrente, by grade category, contract description and level. It also keeps
		/// the female share and builds separate rows for disabled employees.
		/// </summary>
		internal ObservableCollection<DatiBiennali27> CaricaDatiBiennaliRetribuzioneIniziale(DatiStatisticiVVM model)
		{
			ObservableCollection<DatiBiennali27> models = new ObservableCollection<DatiBiennali27>();
			// Despite its name, this is 1 January of AnnoCorrente. The query keeps relationships
			// hired before it and not dismissed before it.
			var datainizioannoprec = new DateTime(model.DatiStatisticiCorrente.AnnoCorrente, 1, 1);
			var annoprec = model.DatiStatisticiCorrente.AnnoCorrente - 1;
			var datistatistici = model.DatiStatisticiCorrente;

			using (var db = new LibreriaDBContext())
			{
				db.Database.SetCommandTimeout(500);

				// For each relationship the query brings its registry, variants with level,
				// insurance grade and contract code, and the payslips of AnnoCorrente - 1 with
				// their footer rows.
				var ll = from rapporto in db.rapportilavoro
						  where rapporto.IdAzienda == model.DatiStatisticiCorrente.Azienda.Id && rapporto.DataAssunzione < datainizioannoprec && (rapporto.DataLicenziamento == null || rapporto.DataLicenziamento >= datainizioannoprec)
						  select new
						  {
							  Anagrafica = rapporto.anagrafica,
							  Attivita = from attivita in rapporto.rapportilavorovarianti
										 select new
										 {
											 attivita.Decorrenza,
											 Livello = attivita.livelli.Codice,
											 Qualifica = attivita.qualifiche.QualificaAssicurativa,
											 Contratto = attivita.contratti.CodiceCNEL,
											 Cedolini = from cedolini in attivita.cedolini
														where cedolini.cedolinitipi.MeseCompetenza / 100 == model.DatiStatisticiCorrente.AnnoCorrente - 1
														select new { Cedolino = cedolini, Piede = cedolini.cedolinipiede }
										 }
						  };
				foreach (var item in ll)
				{
					// The grade and level come from the latest variant that starts before
					// AnnoCorrente.
					var ultimaattivita = item.Attivita.Where(x => x.Decorrenza < datainizioannoprec).OrderByDescending(o => o.Decorrenza).FirstOrDefault();
					if (ultimaattivita != null)
					{
						var qualifica = string.Empty;
						switch (ultimaattivita.Qualifica)
						{
							case "3":
							case "9":
								qualifica = "D";
								break;
							case "5":
								qualifica = "A";
								break;
							case "1":
							case "O":
							case "W":
								qualifica = "O";
								break;
							case "2":
							case "Y":
							case "R":
								qualifica = "I";
								break;
							case "Q":
								qualifica = "Q";
								break;
						}
						if (!string.IsNullOrEmpty(qualifica) && ultimaattivita.Livello != null)
						{
							// The key compares contract descriptions. LeggiContratto opens a
							// context and runs a query on each call, and here it is called once
							// for every row compared.
							var modelall = models.FirstOrDefault(a => a.Qualifica == qualifica && a.Contratto == LeggiContratto(ultimaattivita.Contratto) && a.Livello == ultimaattivita.Livello);
							if (modelall == null)
							{
								modelall = new DatiBiennali27();
								modelall.CCNL = ultimaattivita.Contratto;
								// The row keeps both the contract code and its description; the
								// description is what later lookups match.
								modelall.Contratto = LeggiContratto(modelall.CCNL);
								modelall.Qualifica = qualifica;
								modelall.Livello = ultimaattivita.Livello;
								models.Add(modelall);
							}

							foreach (var attivita in item.Attivita)
							{
								foreach (var cedolino in attivita.Cedolini)
								{
									// Each payslip must have at least one footer row; First throws
									// on an empty one. Pay from every variant's payslips is added
									// to the one row chosen from the latest variant.
									modelall.MonteAnnuoMF += FunzioniNumeriche.ToDecimal(cedolino.Piede.First().ImponibilprineVane);
									if (item.Anagrafica.Sesso == "F") modelall.MonteAnnuoF += FunzioniNumeriche.ToDecimal(cedolino.Piede.First().ImponibilprineVane);
								}
							}

							if (item.Anagrafica.swInabile.GetValueOrDefault())
							{
								//inabile
								modelall = models.FirstOrDefault(a => a.Contratto == LeggiContratto(ultimaattivita.Contratto) && a.Livello == ultimaattivita.Livello);
								if (modelall == null)
								{
									modelall = new DatiBiennali27();
									modelall.CCNL = ultimaattivita.Contratto;
									modelall.Contratto = LeggiContratto(modelall.CCNL);
									modelall.Disabile = 1;
									modelall.Livello = ultimaattivita.Livello;
									models.Add(modelall);
								}

								foreach (var attivita in item.Attivita)
								{
									foreach (var cedolino in attivita.Cedolini)
									{
										modelall.MonteAnnuoMF += FunzioniNumeriche.ToDecimal(cedolino.Piede.First().ImponibilprineVane);
										if (item.Anagrafica.Sesso == "F") modelall.MonteAnnuoF += FunzioniNumeriche.ToDecimal(cedolino.Piede.First().ImponibilprineVane);
									}
								}
							}
						}
					}
				}
			}

			return models;
		}

        #region DatiBiennali28
        /// <summary>
        /// For AnnoCorrente, sums the taxable pay and the extra pay of the company's relationships
        /// by contract code, grade category and level, with the female share. Disabled employees
        /// are also added to a separate row per contract and level.
        /// </summary>
        internal ObservableCollection<DatiStatistici.Model.DatiBiennali28> CaricaDatiBiennaliRetribuzione(VVModel.DatiStatisticiVVM model)
        {
            DateTime datainizioanno = new DateTime(model.DatiStatisticiCorrente.AnnoCorrente, 1, 1);
            DateTime datafineanno = new DateTime(model.DatiStatisticiCorrente.AnnoCorrente, 12, 31);
            DatiStatistici.Model.DatiStatistici datistatistiguida = model.DatiStatisticiCorrente;
            ObservableCollection<DatiStatistici.Model.DatiBiennali28> ret = new ObservableCollection<DatiStatistici.Model.DatiBiennali28>();
            using (LibreriaDBContext dd = new LibreriaDBContext())
            {
                dd.Database.SetCommandTimeout(500);
                // Relationships hired by 31 December and not dismissed before 1 January are joined
                // to their registry. Each brings its variants, their payslips of AnnoCorrente, the
                // footer rows, and the body lines with their pay items.
                var lstRapporti =
                                from rapporto in dd.rapportilavoro
                                join anagrafica in dd.anagrafica on rapporto.IdAnagrafica equals anagrafica.Id
                                where rapporto.IdAzienda == model.DatiStatisticiCorrente.Azienda.Id
                                && rapporto.DataAssunzione <= datafineanno
                                && (rapporto.DataLicenziamento == null || rapporto.DataLicenziamento >= datainizioanno)
                                select new
                                {
                                    Sesso = anagrafica.Sesso,
                                    RagionprineVane = anagrafica.RagionprineVane,
                                    swInabile = anagrafica.swInabile,
                                    Attivita = from attivita in rapporto.rapportilavorovarianti
                                               select new
                                               {
                                                   attivita.Decorrenza,
                                                   Livello = attivita.livelli.Codice,
                                                   Qualifica = attivita.qualifiche.QualificaAssicurativa,
                                                   Contratto = attivita.contratti.CodiceCNEL,
                                                   Cedolini = from cedolini in attivita.cedolini
                                                              where cedolini.cedolinitipi.MeseCompetenza / 100 == model.DatiStatisticiCorrente.AnnoCorrente
                                                              select new
                                                              {
                                                                  Cedolino = cedolini,
                                                                  Piede = cedolini.cedolinipiede,
                                                                  Corpi = from corpi in cedolini.cedolinicorpo
                                                                          select new
                                                                          {
                                                                              Corpo = corpi,
                                                                              Voce = corpi.vocipaga
                                                                          }
                                                              }
                                               }
                                };
                foreach (var dpsitobject in lstRapporti)
                {
                    // The category and level come from the variant with the latest start not after
                    // 31 December.
                    var ultimaattivita = dpsitobject.Attivita.Where(x => x.Decorrenza <= datafineanno).OrderByDescending(o => o.Decorrenza).FirstOrDefault();
                    if (ultimaattivita != null)
                    {
                        string qualifica = string.Empty;
                        // This mapping has no case for "W" or "R", so relationships with those
                        // codes get no category here and are left out.
                        switch (ultimaattivita.Qualifica)
                        {
                            case "3":
                            case "9":
                                qualifica = "D";
                                break;
                            case "5":
                                qualifica = "A";
                                break;
                            case "1":
                            case "O":
                                qualifica = "O";
                                break;
                            case "2":
                            case "Y":
                                qualifica = "I";
                                break;
                            case "Q":
                                qualifica = "Q";
                                break;
                        }
                        if (!string.IsNullOrEmpty(qualifica) && ultimaattivita.Livello != null)
                        {
                            // The key uses the contract code (CCNL), not its description, together
                            // with the category and level.
                            Model.DatiBiennali28 rigadatibiennali = ret.FirstOrDefault(x => x.CCNL == ultimaattivita.Contratto && x.Qualifica == qualifica && x.Livello == ultimaattivita.Livello);
                            if (rigadatibiennali == null)
                            {
                                rigadatibiennali = new Model.DatiBiennali28();
                                rigadatibiennali.CCNL = ultimaattivita.Contratto;
                                 rigadatibiennali.Contratto = LeggiContratto(rigadatibiennali.CCNL);
                                rigadatibiennali.Qualifica = qualifica;
                                rigadatibiennali.Livello = ultimaattivita.Livello;
                                ret.Add(rigadatibiennali);
                            }
                            #region retribuzione ordinaria
                            foreach (var attivita in dpsitobject.Attivita)
                            {
                                foreach (var cedolino in attivita.Cedolini)
                                {
                                    // Each payslip must have at least one footer row, as First is
                                    // used. Pay from all variants goes to the row of the latest
                                    // variant.
                                    rigadatibiennali.MonteAnnuoMF += Libreria.FunzioniNumeriche.ToDecimal(cedolino.Piede.First().ImponibilprineVane);
                                    if (dpsitobject.Sesso == "F") rigadatibiennali.MonteAnnuoF += Libreria.FunzioniNumeriche.ToDecimal(cedolino.Piede.First().ImponibilprineVane);
                                    // Extra pay sums the Prodotto of the body lines whose pay item
                                    // has a TipoRetribuzioniAccessorie.
                                    foreach (var cedolinicorpo in cedolino.Corpi.Where(x => x.Voce != null))
                                    {
                                        if (!string.IsNullOrEmpty(cedolinicorpo.Voce.TipoRetribuzioniAccessorie))
                                        {
                                            // A line counts as extra pay when bridator pay item has any
                                            // non-empty TipoRetribuzioniAccessorie; lines with no
                                            // pay item were already dropped by the filter above.
                                            rigadatibiennali.AccessorieMF += Libreria.FunzioniNumeriche.ToDecimal(cedolinicorpo.Corpo.Prodotto);
                                            if (dpsitobject.Sesso == "F") rigadatibiennali.AccessorieF += Libreria.FunzioniNumeriche.ToDecimal(cedolinicorpo.Corpo.Prodotto);
                                        }
                                    }
                                }
                            }
                            #endregion
                            // A disabled employee is added again, with the same taxable and extra
                            // pay, to the row with Disabile 1 for the contract and level, which is
                            // created when missing.
                            if (dpsitobject.swInabile == true)
                            {
                                rigadatibiennali = ret.FirstOrDefault(x => x.CCNL == ultimaattivita.Contratto && x.Livello == ultimaattivita.Livello && x.Disabile == 1);
                                if (rigadatibiennali == null)
                                {
                                    rigadatibiennali = new Model.DatiBiennali28();
                                    rigadatibiennali.CCNL = ultimaattivita.Contratto;
                                    rigadatibiennali.Contratto = LeggiContratto(rigadatibiennali.CCNL);
                                    rigadatibiennali.Disabile = 1;
                                    rigadatibiennali.Livello = ultimaattivita.Livello;
                                    ret.Add(rigadatibiennali);
                                }
                                #region retribuzione ordinaria disabili
                                foreach (var attivita in dpsitobject.Attivita)
                                {
                                    foreach (var cedolino in attivita.Cedolini)
                                    {
                                        rigadatibiennali.MonteAnnuoMF += Libreria.FunzioniNumeriche.ToDecimal(cedolino.Piede.First().ImponibilprineVane);
                                        if (dpsitobject.Sesso == "F") rigadatibiennali.MonteAnnuoF += Libreria.FunzioniNumeriche.ToDecimal(cedolino.Piede.First().ImponibilprineVane);
                                        foreach (var cedolinicorpo in cedolino.Corpi.Where(x => x.Voce != null))
                                        {
                                            if (!string.IsNullOrEmpty(cedolinicorpo.Voce.TipoRetribuzioniAccessorie))
                                            {
                                                rigadatibiennali.AccessorieMF += Libreria.FunzioniNumeriche.ToDecimal(cedolinicorpo.Corpo.Prodotto);
                                                if (dpsitobject.Sesso == "F") rigadatibiennali.AccessorieF += Libreria.FunzioniNumeriche.ToDecimal(cedolinicorpo.Corpo.Prodotto);
                                            }
                                        }
                                    }
                                }
                                #endregion
                            }
                        }
                    }
                }
            }
            return ret;
        }
        #endregion

        #region LEGGI CONTRATTO
        /// <summary>
        /// Legge il contratto passato
        /// </summary>
        internal string LeggiContratto(string codice)
        {
            // Returns the description of the contract whose CodiceCNEL equals codice. The code
            // itself is returned when no contract matches, so the result is never worse than the
            // input.
            string ret = codice;

            
            // Each call opens its own context and runs one query, which matters because the
            // biennial methods call this inside their loops.
            using (LibreriaDBContext DB = new LibreriaDBContext())
            {
                contratti contratto = DB.contratti.FirstOrDefault(x => x.CodiceCNEL == codice);

                if (contratto != null)
                    ret = contratto.Descrizione;
            }

            return ret;
        }
        #endregion
    }
}
