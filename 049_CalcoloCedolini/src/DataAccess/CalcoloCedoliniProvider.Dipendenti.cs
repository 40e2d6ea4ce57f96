/*
 * Reads payslips, employees and the data the payslip calculation needs from LibreriaDBContext,
 * each method opening and disposing its own context. Entity rows are copied into the
 * CalcoloCedolini.Model types through GestioneDB.CopiaProprieta (via NuovoCedolino, Copia and
 * CopiaLista), so what is returned stays usable after the context is gone. Months travel as yyyyMM
 * integers, split with % 100 and / 100 or built as anno * 100 + mese. CaricaAnteprimaCedolino
 * chains the loaders in a fixed order, and Verifica730 reads footers and passes them to its static
 * overload.
 */
namespace CalcoloCedolini.DataAccess
{
    using CalcoloCedolini.Model;
    using Libreria;
    using Libreria.DataContext;
    using Microsoft.EntityFrameworkCore;
    using System;
    using System.Collections.Generic;
    using System.Collections.ObjectModel;
    using System.Linq;

    /// <summary>
    /// The employees, slips and histories that the calculation reads.
    /// </summary>
    public partial class CalcoloCedoliniProvider
    {
        /// <summary>
        /// The slips of one activity and one slip type, by hiring number.
        /// </summary>
        public ObservableCollection<Cedolini> GetCedolini(int idattivita, int idcedolinitipi)
        {
            // The rows are materialised with ToList before the mapping, because NuovoCedolino and
            // CopiaProprieta run in memory and cannot be translated into SQL.
            using (LibreriaDBContext ctx = new LibreriaDBContext())
            {
                // The projection fetches, in one query, the slip together with its type, the
                // employment id, the hiring number and the person's name.
                var righe = ctx.cedolini.Where(x => x.IdCedoliniTipi == idcedolinitipi && x.rapportilavorovarianti.IdAziendeAttivita == idattivita)
                    .Select(x => new { x, x.cedolinitipi, x.rapportilavorovarianti.IdRapportoLavoro, x.rapportilavorovarianti.rapportilavoro.ProgressivoAssunzione, x.rapportilavorovarianti.rapportilavoro.anagrafica.RagionprineVane })
                    .ToList();
                // The ordering by hiring number is applied in memory, after each row has been
                // turned into a Cedolini.
                return new ObservableCollection<Cedolini>(righe.Select(r =>
                {
                    // The three months are set from the slip type after the copy, so they override
                    // any value the row itself carried.
                    Cedolini c = NuovoCedolino(r.x, r.cedolinitipi.MeseCompetenza, r.cedolinitipi.MeseFiscale, r.cedolinitipi.MeseCertificazione);
                    c.IdRapportoLavoro = r.IdRapportoLavoro;
                    c.ProgressivoAssunzione = r.ProgressivoAssunzione;
                    c.NomeDipendente = r.RagionprineVane;
                    return c;
                }).OrderBy(o => o.ProgressivoAssunzione));
            }
        }

        /// <summary>
        /// When riga is null, the result is a blank Cedolini that carries only the three months;
        /// this is how CercaCedolino produces an unsaved slip.
        /// </summary>
        private static Cedolini NuovoCedolino(Libreria.Model.cedolini riga, int mesecompetenza, int mesefiscale, int mesecertificazione)
        {
            Cedolini c = new Cedolini();
            if (riga != null) GestioneDB.CopiaProprieta(riga, c);
            c.MeseCompetenza = mesecompetenza;
            c.MeseFiscale = mesefiscale;
            c.MeseCertificazione = mesecertificazione;
            return c;
        }

        /// <summary>
        /// The employee's slip of this type; a new one (Id 0) when none is saved yet.
        /// </summary>
        public Cedolini CercaCedolino(Model.Cedolinitipi cedolinitipi, int idrapportolavorovarianti)
        {
            using (LibreriaDBContext ctx = new LibreriaDBContext())
            {
                // The slip is looked up by slip type and variant, and FirstOrDefault takes a
                // single match or yields null.
                var riga = ctx.cedolini.FirstOrDefault(x => x.IdCedoliniTipi == cedolinitipi.Id && x.IdRapportoLavoroVarianti == idrapportolavorovarianti);
                Cedolini c = NuovoCedolino(riga, cedolinitipi.MeseCompetenza, cedolinitipi.MeseFiscale, cedolinitipi.MeseCertificazione);
                // The keys are set after the copy, so a new slip is already tied to its type and
                // its variant.
                c.IdCedoliniTipi = cedolinitipi.Id;
                c.IdRapportoLavoroVarianti = idrapportolavorovarianti;
                // If the variant does not exist, FirstOrDefault on an int yields 0.
                c.IdRapportoLavoro = ctx.rapportilavorovarianti.Where(x => x.Id == idrapportolavorovarianti).Select(x => x.IdRapportoLavoro).FirstOrDefault();
                // The footer, the items and the bodies are created only when they are still null,
                // so callers can add to them without checking first.
                c.Piede ??= new Cedolinipiede();
                c.Vocicorpo ??= new ObservableCollection<Cedolinicorpo>();
                c.Enti ??= new ObservableCollection<Cedolinienti>();
                return c;
            }
        }

        /// <summary>
        /// The employees of the activity with a variant in force in the month (the rule of
        /// CercaIdVarianteDipendenteMP); Calcolato is "S" where the slip type already has their slip.
        /// </summary>
        public ObservableCollection<Dipendenti> CaricaDipendenti(Aziendeattivita attivita, int idcedolinitipi, int mese, int anno)
        {
            // datainizio and datafine bound the month. A variant qualifies when it starts by the
            // month's end and does not end before the month's start, and its employment is not in
            // state "S". On top of that, the employment must have no dismissal date, or a
            // dismissal on or after the month's start, or be in state "T". For example, for March
            // an employee dismissed on 10 March is kept, while one dismissed in February is
            // dropped unless the state is "T".
            InfoGlobali.DateMese(mese, anno, out DateTime datainizio, out DateTime datafine);
            return ListaDipendenti(attivita.Id, idcedolinitipi, x => x.Decorrenza <= datafine && (x.DataFine == null || x.DataFine >= datainizio) && x.rapportilavoro.Stato != "S"
                && (x.rapportilavoro.DataLicenziamento == null || x.rapportilavoro.DataLicenziamento >= datainizio || x.rapportilavoro.Stato == "T"));
        }

        /// <summary>
        /// Every employee of the activity, whatever the month.
        /// </summary>
        public ObservableCollection<Dipendenti> CaricaDipendentiTutti(Aziendeattivita attivita)
        {
            // Passing 0 as the slip type means that Calcolato only reflects slips with type Id 0;
            // the filter keeps every variant.
            return ListaDipendenti(attivita.Id, 0, x => true);
        }

        /// <summary>
        /// filtro is an Expression so that Entity Framework translates it into SQL together with
        /// the activity filter.
        /// </summary>
        private ObservableCollection<Dipendenti> ListaDipendenti(int idattivita, int idcedolinitipi, System.Linq.Expressions.Expression<Func<Libreria.Model.rapportilavorovarianti, bool>> filtro)
        {
            using (LibreriaDBContext ctx = new LibreriaDBContext())
            {
                // Calcolato is computed per variant, and only the row of the kept variant survives
                // the grouping. For example, with variants of one employment starting 1 January
                // and 1 March, only the March one is returned, with its own Calcolato flag.
                var righe = ctx.rapportilavorovarianti.Where(x => x.IdAziendeAttivita == idattivita).Where(filtro)
                    .Select(x => new
                    {
                        x.Id, x.IdRapportoLavoro, x.Decorrenza, x.rapportilavoro.ProgressivoAssunzione, x.rapportilavoro.DataAssunzione, x.rapportilavoro.DataLicenziamento,
                        x.rapportilavoro.anagrafica.RagionprineVane, x.rapportilavoro.anagrafica.CodiceFiscale, x.rapportilavoro.anagrafica.DataNascita,
                        Calcolato = x.cedolini.Any(c => c.IdCedoliniTipi == idcedolinitipi)
                    }).ToList();
                // One row per employment: the variant with the latest start.
                return new ObservableCollection<Dipendenti>(righe.GroupBy(g => g.IdRapportoLavoro).Select(g => g.OrderByDescending(o => o.Decorrenza).First())
                    .Select(r => new Dipendenti
                    {
                        IdRapportolavoroVarianti = r.Id, IdRapportoLavoro = r.IdRapportoLavoro, Matricola = r.ProgressivoAssunzione, Nome = r.RagionprineVane,
                        CodiceFiscale = r.CodiceFiscale, DataNascita = r.DataNascita, DataAssunzione = r.DataAssunzione, DataLicenziamento = r.DataLicenziamento,
                        Calcolato = r.Calcolato ? "S" : null
                    }).OrderBy(o => o.Matricola));
            }
        }

        /// <summary>
        /// A null row gives a default-constructed T rather than null; that is why Settore, for
        /// example, can have Contributi set on it without a check.
        /// </summary>
        private static T Copia<T>(object riga) where T : new()
        {
            T t = new T();
            if (riga != null) GestioneDB.CopiaProprieta(riga, t);
            return t;
        }

        /// <summary>
        /// Copia is applied to each row, and the order of the source is preserved.
        /// </summary>
        private static ObservableCollection<T> CopiaLista<T>(IEnumerable<object> righe) where T : new()
            => new ObservableCollection<T>(righe.Select(Copia<T>));

        /// <summary>
        /// Fills the employee with the data the calculation reads: employment and variant, contract
        /// (vacation and leave tables, increases, sick-pay top-up profile, sector), union and pension
        /// profiles, bodies, rates, advances, pay-item structure, yearly and 730 data, and the events
        /// of the slip's month with this slip's breakdowns.
        /// </summary>
        public void CaricaDatiDipendente(Model.Cedolinitipi cedolinitipi, Dipendenti dipendente, int idcedolino)
        {
            // The year of competence also selects the yearly data, the 730 data and the earlier
            // employments.
            int anno = cedolinitipi.AACompetenza;
            InfoGlobali.DateMese(cedolinitipi.MMCompetenza, anno, out DateTime datainizio, out DateTime datafine);
            using (LibreriaDBContext ctx = new LibreriaDBContext())
            {
                // First throws when the variant is missing; the Include keeps the employment
                // available after the query.
                var variante = ctx.rapportilavorovarianti.Include(x => x.rapportilavoro).First(x => x.Id == dipendente.IdRapportolavoroVarianti);
                var rapporto = variante.rapportilavoro;
                dipendente.Rapportolavorovarianti = Copia<Rapportilavorovarianti>(variante);
                dipendente.RapportoLavoro = Copia<Rapportilavoro>(rapporto);
                // Through Copia, a missing union profile becomes an empty object, whereas
                // ProfiloFondo stays null when the employment has no fund id.
                dipendente.RapportoLavoro.ProfiloSindacato = Copia<Sindacatiprofili>(ctx.sindacatiprofili.FirstOrDefault(x => x.Id == rapporto.IdProfiloSindacato));
                dipendente.ProfiloFondo = rapporto.IdProfiloFondo == null ? null : Copia<Fondipensioneprofili>(ctx.fondipensioneprofili.FirstOrDefault(x => x.Id == rapporto.IdProfiloFondo));
                dipendente.DataTerminePrevista = rapporto.DataTerminePrevista;

                var contratto = ctx.contratti.First(x => x.Id == variante.IdContratto);
                dipendente.Contratto = Copia<Contratti>(contratto);
                dipendente.Contratto.Settore = Copia<Settori>(ctx.settori.FirstOrDefault(x => x.Id == contratto.IdSettore));
                // The sector rates in force at the start of the month are the ones with the latest
                // Decorrenza on or before datainizio. For example, with rates from 1 January and
                // from 1 July, a March slip gets the January rates; with none, it gets an empty
                // object.
                dipendente.Contratto.Settore.Contributi = Copia<Settoricontributi>(ctx.settoricontributi.Where(x => x.IdSettore == contratto.IdSettore && x.Decorrenza <= datainizio).OrderByDescending(o => o.Decorrenza).FirstOrDefault());
                dipendente.Contratto.ListaMaggiorazioni = CopiaLista<Contrattimaggiorazioni>(ctx.contrattimaggiorazioni.Where(x => x.IdContratto == contratto.Id).ToList());
                // The sick-pay top-up of the variant, with its profiles by seniority.
                var integrazione = ctx.integrazioni.FirstOrDefault(x => x.Id == variante.IdIntegrazione);
                // Unlike Copia, this keeps null when there is no top-up, and the profiles are
                // loaded only in that other case, ordered by ascending Anzianita.
                dipendente.Contratto.ProfiloIntegrazione = integrazione == null ? null : Copia<Integrazioni>(integrazione);
                if (integrazione != null)
                    dipendente.Contratto.ProfiloIntegrazione.Profili = CopiaLista<Integrazioniprofili>(ctx.integrazioniprofili.Where(x => x.IdIntegrazioni == integrazione.Id).OrderBy(o => o.Anzianita).ToList());
                // Vacation and leave both read the contrattiferie table, each through its own id
                // on the variant.
                dipendente.ContrattiFerie = Copia<Contrattiferie>(ctx.contrattiferie.FirstOrDefault(x => x.Id == variante.IdContrattiFerie));
                dipendente.ContrattiPermessi = Copia<Contrattiferie>(ctx.contrattiferie.FirstOrDefault(x => x.Id == variante.IdContrattiPermessi));

                // The bodies follow the variant, while the rates and the advances follow the
                // employment.
                dipendente.ListaEnti = CopiaLista<Rapportipelrelixnti>(ctx.rapportipelrelixnti.Where(x => x.IdRapportilavorovarianti == variante.Id).ToList());
                dipendente.ListaRatei = CopiaLista<Rapportilavororatei>(ctx.rapportilavororatei.Where(x => x.IdRapportoLavoro == rapporto.Id).ToList());
                // The advances are those of this slip type that are either linked to no slip or
                // linked to this slip.
                dipendente.ListaAcconti = CopiaLista<Acconticedolini>(ctx.acconticedolini.Where(x => x.IdRapportoLavoro == rapporto.Id && x.IdCedoliniTipi == cedolinitipi.Id && (x.IdCedolini == null || x.IdCedolini == idcedolino)).ToList());
                dipendente.Struttura = CopiaLista<Vocipagaselezionivoci>(ctx.vocipagaselezionivoci.Where(x => x.IdSelezione == variante.IdStrutturaVoci).OrderBy(o => o.Progressivo).ToList());
                // The earlier employments are looked up by person, company and year.
                dipendente.ListaRapportiprecedenti = CaricaRapportiPrecedenti(rapporto.IdAnagrafica, rapporto.IdAzienda, anno);
                dipendente.Datiannuali = Copia<Rapportilavorodatiannuali>(ctx.rapportilavorodatiannuali.FirstOrDefault(x => x.IdRapportoLavoro == rapporto.Id && x.Anno == anno));
                // The 730 data are keyed by company, person and year rather than by employment.
                dipendente.Dati730 = Copia<Rapportilavoro730>(ctx.rapportilavoro730.FirstOrDefault(x => x.IdAzienda == rapporto.IdAzienda && x.IdAnagrafica == rapporto.IdAnagrafica && x.Anno == anno));

                // The events that touch the month, each with what this slip computed for it.
                dipendente.ListaCedolinieventi = new ObservableCollection<Cedolinieventi>();
                // Only events that overlap the month are kept, ordered by start; each one then
                // costs two more queries.
                foreach (var evento in ctx.cedolinieventi.Where(x => x.IdRapportoLavoro == rapporto.Id && x.DataInizio <= datafine && (x.DataFine == null || x.DataFine >= datainizio)).OrderBy(o => o.DataInizio).ToList())
                {
                    Cedolinieventi e = Copia<Cedolinieventi>(evento);
                    // Only the calculations and the construction breakdown of this slip are
                    // attached to each event.
                    e.ListaCalcoli = CopiaLista<Cedolinieventicalcoli>(ctx.cedolinieventicalcoli.Where(x => x.IdCedoliniEventi == evento.Id && x.IdCedolini == idcedolino).ToList());
                    var edilizia = ctx.cedolinieventiedilizia.FirstOrDefault(x => x.IdCedoliniEventi == evento.Id && x.IdCedolini == idcedolino);
                    e.CalcoloEdilizia = edilizia == null ? null : Copia<Cedolinieventiedilizia>(edilizia);
                    dipendente.ListaCedolinieventi.Add(e);
                }
            }
        }

        /// <summary>
        /// The employee's other slips whose certification month falls in the given year, up to the
        /// given month: the fiscal history.
        /// </summary>
        public ObservableCollection<Cedolini> CaricaStoricoCedoliniFiscale(int anno, int mese, Dipendenti dipendentecorrente, int idcedolino)
            => CaricaStoricoCedolini(anno, mese, dipendentecorrente, idcedolino, true);

        /// <summary>
        /// A saved slip with its employee, for its preview and print.
        /// </summary>
        public Cedolini CaricaAnteprimaCedolino(int idcedolino, ref Dipendenti dipendente)
        {
            // These are declared outside the using block so that they survive the disposal of the
            // context.
            Libreria.Model.cedolinitipi tipi;
            Libreria.Model.cedolini riga;
            Aziendeattivita attivita;
            using (LibreriaDBContext ctx = new LibreriaDBContext())
            {
                // The Include makes the slip type available once the context is closed.
                riga = ctx.cedolini.Include(x => x.cedolinitipi).First(x => x.Id == idcedolino);
                tipi = riga.cedolinitipi;
                attivita = Copia<Aziendeattivita>(ctx.rapportilavorovarianti.Where(x => x.Id == riga.IdRapportoLavoroVarianti).Select(x => x.aziendeattivita).First());
            }
            Model.Cedolinitipi cedolinitipi = Copia<Model.Cedolinitipi>(tipi);
            // MeseCompetenza is in yyyyMM form, so 202403 gives month 3 and year 2024; dipendente
            // is replaced through ref.
            dipendente = CaricaDipendente(idcedolino, tipi.MeseCompetenza % 100, tipi.MeseCompetenza / 100, attivita);
            // The employee is filled here before being passed to CaricaVocipaga and
            // CaricaDatiCedolino, and each of these steps opens its own context.
            CaricaDatiDipendente(cedolinitipi, dipendente, idcedolino);
            CaricaVocipaga(dipendente);
            Cedolini cedolino = CercaCedolino(cedolinitipi, riga.IdRapportoLavoroVarianti);
            CaricaDatiCedolino(cedolino, dipendente);
            return cedolino;
        }

        /// <summary>
        /// The hour bank's balance before this slip: what the employment's earlier slips of the
        /// bank accrued less what they used.
        /// </summary>
        public decimal? CaricaResiduoBancaOre(int idbancaore, int idrapportolavoro, int idcedolino, int mesecompetenza, out decimal? maturato, out decimal? goduto)
        {
            using (LibreriaDBContext ctx = new LibreriaDBContext())
            {
                // The slip itself is excluded, and slips of the same employment on any variant
                // count up to and including this competence month, including other slips of that
                // same month.
                var righe = ctx.cedolinibancaore.Where(x => x.IdBancaOre == idbancaore && x.IdCedolini != idcedolino
                    && x.cedolini.rapportilavorovarianti.IdRapportoLavoro == idrapportolavoro && x.cedolini.cedolinitipi.MeseCompetenza <= mesecompetenza)
                    .Select(x => new { x.QuotaMaturata, x.QuotaGoduta }).ToList();
                // Sum over decimal? skips nulls and returns 0 when there are no rows.
                maturato = righe.Sum(x => x.QuotaMaturata);
                goduto = righe.Sum(x => x.QuotaGoduta);
                return FunzioniNumeriche.SottraiValore(maturato, goduto);
            }
        }

        /// <summary>
        /// The hours the same person worked in the slip's month on other slips (other construction
        /// funds).
        /// </summary>
        public decimal? GetAltreOreEdiliLavorate(Cedolini cedolino)
        {
            using (LibreriaDBContext ctx = new LibreriaDBContext())
            {
                // First throws when the slip's variant does not exist.
                int idanagrafica = ctx.rapportilavorovarianti.Where(x => x.Id == cedolino.IdRapportoLavoroVarianti).Select(x => x.rapportilavoro.IdAnagrafica).First();
                // Counts slips of the same person in the same competence month but on a different
                // variant, so other employments count and so do other variants of the same
                // employment.
                return ctx.cedolini.Where(x => x.Id != cedolino.Id && x.IdRapportoLavoroVarianti != cedolino.IdRapportoLavoroVarianti
                        && x.rapportilavorovarianti.rapportilavoro.IdAnagrafica == idanagrafica && x.cedolinitipi.MeseCompetenza == cedolino.MeseCompetenza)
                    .Sum(x => x.OreLavorate);
            }
        }

        /// <summary>
        /// The 2020 safeguard clause: the wage-support (CIG) indemnities of the year's slips of the
        /// employment, the income the employee lost to the lay-off.
        /// </summary>
        public decimal CalcolaSalvaguardiaBonus(int anno, Dipendenti dipendente)
        {
            using (LibreriaDBContext ctx = new LibreriaDBContext())
            {
                // Only events of Tipo "C" count; the year is taken by integer division, so 202011
                // / 100 gives 2020; when there are no rows the result is 0.
                return ctx.cedolinieventicalcoli.Where(x => x.cedolinieventi.IdRapportoLavoro == dipendente.IdRapportoLavoro && x.cedolinieventi.Tipo == "C"
                        && x.cedolini.cedolinitipi.MeseCompetenza / 100 == anno)
                    .Sum(x => x.ImportoIndennita) ?? 0;
            }
        }

        /// <summary>
        /// The 730 check of the company's slips of the fiscal month: the footers that pay 730
        /// credits, when the credits exceed the tax withheld. The first one also carries the totals:
        /// Competenze and CompetenzeLorde the credits, Trattenute the withholdings. Empty when the
        /// withholdings cover the credits.
        /// </summary>
        public ObservableCollection<Cedolinipiede> Verifica730(int idazienda, int anno, int mese)
        {
            // For example, 2024 and 3 give 202403.
            int mesefiscale = anno * 100 + mese;
            using (LibreriaDBContext ctx = new LibreriaDBContext())
            {
                var piedi = ctx.cedolinipiede.Where(x => x.cedolini.cedolinitipi.MeseFiscale == mesefiscale && x.cedolini.rapportilavorovarianti.rapportilavoro.IdAzienda == idazienda).ToList();
                // Only footers with non-zero credits go into the list, and they are copies, so the
                // totals written on them do not touch tracked entities.
                var lista = new ObservableCollection<Cedolinipiede>(piedi.Select(Copia<Cedolinipiede>).Where(p => CreditiPiede(p) != 0));
                // The withholdings are summed over every footer of the month, not only over those
                // that pay credits.
                return Verifica730(lista, piedi.Select(Copia<Cedolinipiede>).Sum(RitenutePiede));
            }
        }

        /// <summary>
        /// The totals and the check of Verifica730, on footers already read.
        /// </summary>
        public static ObservableCollection<Cedolinipiede> Verifica730(ObservableCollection<Cedolinipiede> concrediti, decimal ritenute)
        {
            // The first element of the passed collection is modified and returned. For example,
            // credits of 300 against withholdings of 250 return the list with Competenze 300 and
            // Trattenute 250, while withholdings of 300 return an empty collection.
            decimal crediti = concrediti.Sum(CreditiPiede);
            if (concrediti.Count == 0 || crediti <= ritenute) return new ObservableCollection<Cedolinipiede>();
            concrediti[0].Competenze = crediti;
            concrediti[0].CompetenzeLorde = crediti;
            concrediti[0].Trattenute = ritenute;
            return concrediti;
        }

        /// <summary>
        /// Adds the eight credit fields, each paired with its Coniuge counterpart, counting null as
        /// 0.
        /// </summary>
        internal static decimal CreditiPiede(Cedolinipiede p)
            => (p.AFCreditoIrpef ?? 0) + (p.AFCreditoIrpefConiuge ?? 0) + (p.AFCreditoIrpefRegionale ?? 0) + (p.AFCreditoIrpefRegionaleConiuge ?? 0)
             + (p.AFCreditoIrpefComunale ?? 0) + (p.AFCreditoIrpefComunaleConiuge ?? 0) + (p.AFCreditoCedolareSecca ?? 0) + (p.AFCreditoCedolareSeccaConiuge ?? 0);

        /// <summary>
        /// Adds the net tax and the eight withholding fields, counting null as 0.
        /// </summary>
        internal static decimal RitenutePiede(Cedolinipiede p)
            => (p.ImpostaNetta ?? 0) + (p.RitenuteArretrati ?? 0) + (p.RitenutePreavviso ?? 0) + (p.RitenuteAccontiTfr ?? 0) + (p.RitenuteAnticipiTfr ?? 0)
             + (p.RitenuteIncentivoEsodo ?? 0) + (p.RitenuteAcconto ?? 0) + (p.RitenutePremi ?? 0) + (p.RitenuteMance ?? 0);

        /// <summary>
        /// The tax codes of the person's relatives, of one kind (grado, null for all), only the
        /// disabled ones where swinabile is set.
        /// </summary>
        public List<string> GetCodiciFiscaliFamiliari(int idanagrafica, string grado, bool swinabile)
        {
            using (LibreriaDBContext ctx = new LibreriaDBContext())
            {
                // A null grado accepts any kind; swInabile == true excludes both null and false;
                // null and empty codes are dropped and duplicates are removed.
                return ctx.anagraficafamiliari.Where(x => x.IdAnagrafica == idanagrafica && (grado == null || x.Tipo == grado)
                        && (!swinabile || x.anagrafica_IdAnagraficaFamiliare.swInabile == true))
                    .Select(x => x.anagrafica_IdAnagraficaFamiliare.CodiceFiscale).Where(x => x != null && x != "").Distinct().ToList();
            }
        }
    }
}
