/*
 * Loads, builds, saves and exports attendance data for employment relationships, opening a new
 * LibreriaDBContext for each operation. The main path starts in a public Get method, which loads
 * one employee with their schedule variants. CaricaPresenze(IQueryable, ...) then turns the stored
 * rows into one Presenze per day, each holding code slots, merges in absence justifications and
 * payslip events, and fills any day with no stored row from the schedule and the holiday rules.
 * The save methods delete the rows in the period, then add one base row per day and one row per
 * slot that has a code. Every builder reads the code cache LPresenzecodici, which only
 * CaricaPresenzecodici fills, so that must run first; swForzaFoglioNuovo and
 * swGestioneFoglioCancellaPresenzeCedolino steer the day builder. Other methods handle job-order
 * attendance, a fixed-width export and a CSV job-order import, payslip lookup, rest days,
 * statistics and event creation.
 */
using Libreria;
using Presenze.Model;
using System.Collections.ObjectModel;
using System.Linq;
using System.Linq.Expressions;
using Microsoft.EntityFrameworkCore;
using System.Windows;
using System;
using Libreria.DataContext;
using System.Collections.Generic;
using Libreria.Model;
using LibreriaPaghe;
using Varie = LibreriaPaghe.Varie;
using Newtonsoft.Json;
using Libreria.GestioneTabelle;
using System.Data;
using System.Reflection;
using System.Resources;
using GestioneAnagrafica.Model;
using System.IO;
using System.Windows.Input;
using static Libreria.GestioneDB;
using static Libreria.FunzioniNumeriche;
using static Libreria.InfoGlobali;
using Newtonsoft.Json.Linq;
using Presenze.LibreriaPresenze;

namespace Presenze.DataAccess
{
    public partial class PresenzeProvider
    {
        /// <summary>
        /// When true, the day builder throws away every stored day row it has read and rebuilds the
        /// whole period from the schedule. The two public sheet loaders set it to true or false
        /// before each build, and the value stays set after the call returns.
        /// </summary>
        public bool swForzaFoglioNuovo { get; set; }
        /// <summary>
        /// When true and no day row is stored for the period, the builder asks whether to insert
        /// the sheet. If the user answers No, every generated day starts at zero hours and gets
        /// only the empty filler slots, with no holiday, rest or justification codes.
        /// </summary>
        public bool swGestioneFoglioCancellaPresenzeCedolino { get; set; }

        /// <summary>
        /// Payroll settings row read once in the constructor. Its CodPres fields hold the code Ids
        /// used for holidays, rest days, holiday work and Sunday work. It is null when the settings
        /// table is empty; the day builder then replaces it with an empty Dgpaghe before reading
        /// those fields.
        /// </summary>
        public Dgpaghe DGpaghe = new();
		/// <summary>
		/// Code cache shared by every builder. Each new slot gets this collection as its choice
		/// list and looks up its code here by Id. Until CaricaPresenzecodici runs the cache is
		/// empty, so every lookup finds nothing and slots are left without a code.
		/// </summary>
		private ObservableCollection<Presenzecodici> LPresenzecodici = new();
		/// <summary>
		/// Employees filled by CaricaDipendenti, which clears the list first.
		/// CaricaElencoDipendenti filters this list, so its result depends on the company and
		/// period of the last CaricaDipendenti call.
		/// </summary>
		private ObservableCollection<Dipendenti> LDipendenti = new();
		public PresenzeProvider()
        {
			// Takes the first settings row, or null when there is none.
			DGpaghe = GestioneDB.CaricaDati<Dgpaghe, Libreria.Model.dgpaghe>(new Libreria.DataContext.LibreriaDBContext()).FirstOrDefault();
		}

		#region Leggi codici
		/// <summary>
		/// leggi codici
		/// </summary>
		private ObservableCollection<Presenzecodici> CaricaPresenzecodici()
        {
          // Replaces the cache with a fresh read and returns that same instance, so a caller that
          // binds to the returned collection and the provider's builders work on the same codes.
          LPresenzecodici = GestioneDB.CaricaDati<Presenzecodici, Libreria.Model.presenzecodici>(new Libreria.DataContext.LibreriaDBContext());
          return LPresenzecodici;
        }
		#endregion

		#region Dipendenti x gestione di rapporti con ore e giorni variati
		/// <summary>
		/// Il solo rapporto di lavoro richiesto, con le sue varianti, se è in forza nel periodo
		/// </summary>
		private Dipendenti CaricaDipendente(int idrapportolavoro, DateTime datainiziomese, DateTime datafinemese)
		{
			// Passing 0 as company makes the query select by relationship Id. The result is null
			// when the relationship is not in force in the period or has no variants, because
			// those relationships are filtered out.
			return CaricaDipendenti(0, datainiziomese, datafinemese, idrapportolavoro).FirstOrDefault();
		}

		/// <summary>
		/// Clears and refills the shared LDipendenti, so a collection returned by an earlier call
		/// changes too. A non-zero idrapportolavoro selects that one relationship and ignores
		/// idazienda; otherwise it takes all of the company's relationships. A relationship counts
		/// as in force when it was hired on or before the month end and was not dismissed before
		/// the month start.
		/// </summary>
		private ObservableCollection<Dipendenti> CaricaDipendenti(Int16 idazienda, DateTime datainiziomese, DateTime datafinemese, int idrapportolavoro = 0)
		{
			LDipendenti.Clear();
			using var DNROC = new Libreria.DataContext.LibreriaDBContext();
			var changesToIterate = from rapportilavoro in DNROC.rapportilavoro
								   join anagrafica in DNROC.anagrafica on rapportilavoro.IdAnagrafica equals anagrafica.Id
								   
								   where (idrapportolavoro != 0 ? rapportilavoro.Id == idrapportolavoro : rapportilavoro.IdAzienda == idazienda) &&
								         rapportilavoro.DataAssunzione <= datafinemese &&
								         (rapportilavoro.DataLicenziamento == null || rapportilavoro.DataLicenziamento >= datainiziomese )
								   select new Dipendenti()
								   {
									   // DataInizio and DataFine clip the relationship to the
									   // month. For April 1–30, a hire on 10 April gives
									   // DataInizio 10 April, and a dismissal on 20 April gives
									   // DataFine 20 April. A dismissal on 30 April or later
									   // leaves the month end, because only an earlier date
									   // replaces it.
									   IdRapporto = rapportilavoro.Id,
									   CodiceFiscale = rapportilavoro.anagrafica.CodiceFiscale,
									   Nome = rapportilavoro.anagrafica.RagionprineVane,
									   DataAssunzione = rapportilavoro.DataAssunzione,
									   DataLicenziamento = rapportilavoro.DataLicenziamento,
									   DataInizio = rapportilavoro.DataAssunzione > datainiziomese ? rapportilavoro.DataAssunzione : datainiziomese,
									   DataFine = rapportilavoro.DataLicenziamento!= null && rapportilavoro.DataLicenziamento < datafinemese ? (DateTime)rapportilavoro.DataLicenziamento : datafinemese,
									   Matricola = rapportilavoro.ProgressivoAssunzione,
									   IdentificativoPresenze = rapportilavoro.IdentificativoPresenze,
									   ProgressivoAssunzione = rapportilavoro.ProgressivoAssunzione,
									   TipoPresenze = rapportilavoro.TipoPresenze,
									   DipendentiVarianti = (from rapportilavorovarianti in DNROC.rapportilavorovarianti
															 where rapportilavorovarianti.IdRapportoLavoro == rapportilavoro.Id
															 select new DipendentiOreGiorno()
															 {
																 // Each variant carries the weekly schedule: hours
																 // per weekday, schedule type, rest day and the
																 // holiday-work flag. The patron day comes from the
																 // site of the variant's activity, while the weekly
																 // contract hours and the 4 November exclusion come
																 // from the contract.
																 IdRapportoLavoroVarianti = rapportilavorovarianti.Id,
																 IdAziendeAttivita = rapportilavorovarianti.IdAziendeAttivita,
																 Decorrenza = rapportilavorovarianti.Decorrenza,
																 DataFine = rapportilavorovarianti.DataFine,
																 OrePartTime = rapportilavorovarianti.OrePartTime,
																 OreContrattuali = rapportilavorovarianti.OreContrattuali,
																 OreSettimanali = rapportilavorovarianti.OreSettimanali,
																 OreSettimanaliContratto = rapportilavorovarianti.contratti.OreSettimanali,
																 TipoOrarioSettimanale = rapportilavorovarianti.TipoOrarioSettimanale,
																 GiornoRiposo = rapportilavorovarianti.GiornoRiposo,
																 swFestivitaLavorative = rapportilavorovarianti.swFestivitaLavorative,
																 OreLunedi = rapportilavorovarianti.OreLunedi,
																 OreMartedi = rapportilavorovarianti.OreMartedi,
																 OreMercoledi = rapportilavorovarianti.OreMercoledi,
																 OreGiovedi = rapportilavorovarianti.OreGiovedi,
																 OreVenerdi = rapportilavorovarianti.OreVenerdi,
																 OreSabato = rapportilavorovarianti.OreSabato,
																 OreDomenica = rapportilavorovarianti.OreDomenica,
																 GiornoPatrono = rapportilavorovarianti.aziendeattivita.aziendesedi.GiornoPatrono,
                                                                 swEsclusione4Novembre = rapportilavorovarianti.contratti.swEsclusione4Novembre
															 }).ToList()
                                   };
            // Enumerating runs the query, and the variants subquery is materialised per employee
            // by bridator ToList.
            foreach (var riga in changesToIterate)
            {
                // A relationship with no variant is left out. Every later step picks a variant to
                // know the day's scheduled hours.
                if (riga.DipendentiVarianti.Count() > 0)
                    LDipendenti.Add(riga);
            }
            return LDipendenti;
		}
		#endregion

        /// <summary>
        /// Loads the full sheet for the period: every stored row of the relationship between the
        /// two dates, whatever payslip it belongs to. The join with rapportilavoro keeps only the
        /// rows whose relationship exists.
        /// </summary>
        private ObservableCollection<Model.Presenze> CaricaPresenze(
            Dipendenti dipendente,
            DateTime DataInizioMese,
            DateTime DataFineMese)
        {
            ObservableCollection<Model.Presenze> presenze = new ObservableCollection<Model.Presenze>();
                        using (var ctx = new LibreriaDBContext())
                        {
                            var presenzeQuery = from p in ctx.presenze
                                                join r in ctx.rapportilavoro on p.IdRapportiLavoro equals r.Id
                                                where (p.IdRapportiLavoro == dipendente.IdRapporto)
                                                        && (p.Data >= DataInizioMese) && (p.Data <= DataFineMese)
                                                select p;
                // The query is deferred and only runs inside the builder, so the builder is called
                // while this context is still open.
                presenze = CaricaPresenze(presenzeQuery, dipendente, DataInizioMese, DataFineMese);
            }

            return presenze;
        }

        /// <summary>
        /// Same as the overload above, but rows tied to another payslip are left out. Only rows of
        /// idcedolino or rows with no payslip are read.
        /// </summary>
        private ObservableCollection<Model.Presenze> CaricaPresenze(
            Dipendenti dipendente,
            int idcedolino,
            DateTime DataInizioMese,
            DateTime DataFineMese)
        {
            ObservableCollection<Model.Presenze> presenze = new ObservableCollection<Model.Presenze>();
            using (var ctx = new LibreriaDBContext())
            {
                var presenzeQuery = from p in ctx.presenze
                    join r in ctx.rapportilavoro on p.IdRapportiLavoro equals r.Id
                    where (p.IdRapportiLavoro == dipendente.IdRapporto)
                          && (p.IdCedolini == idcedolino || p.IdCedolini == null) &&
                        (p.Data >= DataInizioMese) && (p.Data <= DataFineMese)
                    select p;
                presenze = CaricaPresenze(presenzeQuery, dipendente, DataInizioMese, DataFineMese);
            }

            return presenze;
        }

        /// <summary>
        /// Builds one Presenze per day, from the day number of datainiziomese to that of
        /// datafinemese. The order of steps matters. First the stored base rows are read, then the
        /// stored coded rows are attached to them. Next, justifications and payslip events are
        /// expanded into per-day GiustificativiAssenze. Only after that are the missing days
        /// generated, because generation reads those justifications. A day with a stored base row
        /// is kept as stored and is only padded to three slots. The result is sorted by date.
        /// </summary>
        private ObservableCollection<Presenze.Model.Presenze> CaricaPresenze(IQueryable<presenze> listapresenze, Dipendenti dipendente, DateTime datainiziomese, DateTime datafinemese)
        {
            ObservableCollection<Presenze.Model.Presenze> LPresenze = new ObservableCollection<Presenze.Model.Presenze>();
            ObservableCollection<Presenze.Model.GiustificativiAssenze> LGiustificativi = new ObservableCollection<Presenze.Model.GiustificativiAssenze>();

            using (LibreriaDBContext ent = new LibreriaDBContext())
            {
                // Rows with no code are the base rows that hold a day's ordinary hours, and each
                // becomes one day entry. The rapportilavoro lookup below runs one query for each
                // such row.
                foreach (presenze record in listapresenze.Where(z => z.IdCodicePresenza == null))
                {
                    Presenze.Model.Presenze presenza = new Presenze.Model.Presenze();
                    presenza.Id = record.Id;
                    presenza.IdRapportiLavoro = record.IdRapportiLavoro;
                    presenza.IdCedolini = record.IdCedolini;
                    presenza.Data = record.Data;
                    // The label is the GiornoSettimana text followed by the two-digit day number,
                    // so the 5th ends in "05".
                    presenza.Giorno = InfoGlobali.GiornoSettimana(presenza.Data, true)?.ToString() + presenza.Data.Day.ToString("00");
                    presenza.Valore = record.Valore;
                    presenza.ValoreAppoggio = record.Valore;
                    presenza.TipoPresenze = ent.rapportilavoro.FirstOrDefault(x => x.Id == record.IdRapportiLavoro).TipoPresenze;

                    // ValoreAppoggio starts equal to Valore and takes the stored support value
                    // only when one was saved.
                    if (record.ValoreAppoggio != null)
                        presenza.ValoreAppoggio = record.ValoreAppoggio.Value;
                    presenza.PresenzeGestioneCodici = new ObservableCollection<Presenze.Model.PresenzeGestioneCodici>();
                    LPresenze.Add(presenza);
                }

                // A coded row is attached to the day entry with the same relationship and exact
                // date. A coded row with no base row for its date is dropped. Its code object
                // comes from the cache and stays null when the cache lacks that Id.
                foreach (presenze record in listapresenze.Where(z => z.IdCodicePresenza != null))
                {
                    Presenze.Model.PresenzeGestioneCodici codice = new Presenze.Model.PresenzeGestioneCodici();
                    codice.Id = record.Id;
                    codice.CodiciPresenze = LPresenzecodici;
                    codice.CodicePresenza = LPresenzecodici.FirstOrDefault(s => s.Id == record.IdCodicePresenza);
                    codice.Valore = record.Valore;
                    Presenze.Model.Presenze p = LPresenze.FirstOrDefault(k => k.IdRapportiLavoro == record.IdRapportiLavoro && k.Data == record.Data);
                    if (p != null)
                        p.PresenzeGestioneCodici.Add(codice);
                }

                // Justifications that overlap the month are expanded one day at a time, keeping
                // only the days inside the month. For example, a justification from 28 March to 3
                // April on an April sheet gives entries for 1, 2 and 3 April.
                foreach (var record in ent.giustificativiassenze.Where(z => z.IdRapportiLavoro == dipendente.IdRapporto && z.DataInizio <= datafinemese && z.DataFine >= datainiziomese))
                {
                    for (DateTime giorno = record.DataInizio; giorno <= record.DataFine; giorno = giorno.AddDays(1))
                    {
                        if (giorno >= datainiziomese && giorno <= datafinemese)
                        {
                            Presenze.Model.GiustificativiAssenze Giustificativo = new Presenze.Model.GiustificativiAssenze();

                            Giustificativo.Data = giorno;
                            Giustificativo.CodicePresenza = LPresenzecodici.FirstOrDefault(z => z.Id == record.IdPresenzeCodici);
                            // When Ore is null or 0, Valore keeps bridator default, so the day's value
                            // is later taken as the whole day.
                            if (record.Ore != null && record.Ore != 0)
                                Giustificativo.Valore = record.Ore.Value;

                            LGiustificativi.Add(Giustificativo);
                        }
                    }
                }

                // Payslip events that overlap the month. A null DataFine counts as an open end.
                // The projection brings the event's calculation rows along, for the per-day
                // indemnity check further down.
                foreach (var cedolinieventi in ent.cedolinieventi.Where(z => z.IdRapportoLavoro == dipendente.IdRapporto && z.DataInizio <= datafinemese && (z.DataFine == null || z.DataFine >= datainiziomese)).Select(z => new {
                    z.DataInizio,
                    z.DataFine,
                    z.swIncludiFestivitaCIG,
                    z.Tipo,
                    z.SottoTipo,
                    z.OreIndennita,
                    z.swPartoGemellare,
                    z.cedolinieventicalcoli
                }).ToList())
                {
                    // The event is clipped to the month. An event from 15 March with no end, on an
                    // April sheet, runs from 1 to 30 April; an event from 10 to 12 April keeps its
                    // own dates.
                    DateTime datainiziocedolino = datainiziomese;
                    DateTime datafinecedolino = datafinemese;
                    if (cedolinieventi.DataInizio > datainiziocedolino)
                        datainiziocedolino = cedolinieventi.DataInizio;
                    if (cedolinieventi.DataFine != null && cedolinieventi.DataFine.Value < datafinemese)
                        datafinecedolino = cedolinieventi.DataFine.Value;

                    // This first pass counts the event's days that have scheduled hours and sums
                    // those hours. Holidays are left out unless the event includes CIG holidays.
                    // The two totals are later used to spread OreIndennita over the days.
                    int ContGiorniLavorabili = 0;
                    decimal TotaleOre = 0;
                    for (DateTime giorno = datainiziocedolino; giorno <= datafinecedolino; giorno = giorno.AddDays(1))
                    {
                        // Drops the time part, so the variant lookup, the hours and the holiday
                        // check all work on the calendar day.
                        DateTime giornosenzaore = new DateTime(giorno.Year, giorno.Month, giorno.Day);
                        DipendentiOreGiorno singoloordinario = CercaDipendentiVarianti(dipendente, giornosenzaore);
                        decimal ContOreGiornaliere = Varie.OreGiornaliere(singoloordinario, giornosenzaore);
                        // Example: a Monday-to-Friday schedule of 8 hours and an event running
                        // Monday to Sunday give 5 days and 40 hours. If the Wednesday is a holiday
                        // and holidays are excluded, the totals become 4 days and 32 hours.
                        if (ContOreGiornaliere != 0)
                        {
                            TotaleOre += ContOreGiornaliere;
                            ContGiorniLavorabili++;
                            if (cedolinieventi.swIncludiFestivitaCIG != true)
                            {
                                // The holiday check uses the patron day of the variant in force on
                                // that day.
                                if (Varie.GiornoFestivo(giorno, singoloordinario.GiornoPatrono))
                                {
                                    ContGiorniLavorabili--;
                                    TotaleOre -= ContOreGiornaliere;
                                }
                            }
                        }

                        // chiusura prenotazione
                        if (cedolinieventi.Tipo == "C" && LGiustificativi.Count() > 0)
                        {
                            // The booking code is the code that is bridator own aggregator, where Id
                            // equals IdCodiceAggregatore.
                            Presenzecodici CodPrenotazione = LPresenzecodici.FirstOrDefault(s => s.Id == s.IdCodiceAggregatore);
                            // Only a booking-code justification on this same day that has no hours
                            // gets the day's scheduled hours; one that already has hours keeps
                            // them. The hours used are the day's own scheduled hours, whether or
                            // not the holiday step above removed them from the totals.
                            if (CodPrenotazione != null)
                            {
                                // Matches on the code Id and the exact date, so only
                                // justifications already expanded from the database can be filled
                                // here.
                                GiustificativiAssenze Prenotazione = LGiustificativi.FirstOrDefault(s => s.CodicePresenza.Id == CodPrenotazione.Id && s.Data == giorno);
                                if (Prenotazione != null)
                                    if (Prenotazione.Valore.IsNullOrZero())
                                        Prenotazione.Valore = ContOreGiornaliere;
                            }
                        }
                    }

                    // The second pass adds at most one justification per day, for the code linked
                    // to the mapped event type. It adds nothing when a justification for that code
                    // and day already exists.
                    for (DateTime giorno = datainiziocedolino; giorno <= datafinecedolino; giorno = giorno.AddDays(1))
                    {
                        // The type starts as the event's own and may be remapped before it picks a
                        // code. M/M becomes T, or F on days whose covering calculation row carries
                        // the indemnity code tested below. P with one of the listed subtypes
                        // becomes G. All other types are used as they are.
                        string tipoevento = cedolinieventi.Tipo;

                        if (cedolinieventi.Tipo == "M" && cedolinieventi.SottoTipo == "M")
                        {
                            tipoevento = "T";
                            // The calculation row used is the first whose indemnity period
                            // contains the day. With no such row the type stays T.
                            cedolinieventicalcoli cc = cedolinieventi.cedolinieventicalcoli.FirstOrDefault(j => j.DataInizioIndennita <= giorno && j.DataFineIndennita >= giorno);
                            if (cc?.CodiceIndennita == 6)   // bando cig festivo
                                tipoevento = "F";
                        }
                        
                        // A P event whose subtype is not listed keeps type P and so looks for a
                        // code linked to P.
                        if (cedolinieventi.Tipo == "P")
                        {
                            switch (cedolinieventi.SottoTipo)
                            {
                                case "3":       // ferie
                                case "4":       // arretrati
                                case "6":       // congedo matrimonio
                                case "7":       // congedo parentale
                                case "9":       // festività goduta
                                case "10":      // lutto
                                case "15":      // congedo civico 250 euro
                                case "17":      // congedo studio
                                case "19":      // ratei ferie
                                case "21":      // ferie arr anno prec
                                case "22":      // ticket pranzo speciale
                                case "23":      // donazione
                                case "25":      // permesso orario dal
                                case "27":      // 104
                                    tipoevento = "G";
                                    break;
                            }
                        }

                        // The code chosen is the first cached code whose TipoEventoCollegato
                        // equals the mapped type. With none, the event adds nothing for the day.
                        Presenzecodici CodicePresenza = LPresenzecodici.FirstOrDefault(s => s.TipoEventoCollegato == tipoevento);
                        if (CodicePresenza != null)
                        {
                            // The comparison is by object reference. It works because
                            // justifications from the database and from events both take their
                            // code objects from LPresenzecodici.
                            GiustificativiAssenze record = LGiustificativi.FirstOrDefault(s => s.CodicePresenza == CodicePresenza && s.Data == giorno);
                            if (record == null)
                            {
                                GiustificativiAssenze Giustificativo = new GiustificativiAssenze();
                                Giustificativo.Data = giorno;
                                Giustificativo.CodicePresenza = CodicePresenza;
                                // A null flag on the event counts as false.
                                Giustificativo.swIncludiFestivitaCIG = false;
                                if (cedolinieventi.swIncludiFestivitaCIG == true)
                                    Giustificativo.swIncludiFestivitaCIG = true;

                                // For an H event with no indemnity hours, whose code takes hours,
                                // the scheduled total from the first pass is used instead.
                                decimal? OreIndennita = cedolinieventi.OreIndennita;
                                if (cedolinieventi.Tipo == "H" && cedolinieventi.OreIndennita.IsNullOrZero() && CodicePresenza.swInputOre)
                                    OreIndennita = TotaleOre;

                                // When the event has hours, they are spread over the workable
                                // days. With zero workable days, a message is shown for each day
                                // of the event that gets a new justification, and that
                                // justification is still added, without hours.
                                if (!OreIndennita.IsNullOrZero())
                                {
                                    if (ContGiorniLavorabili == 0)
                                    {
                                        MessageBox.Show("Attenzione mancano i giorni lavorabili per l'evento che va dal " + datainiziocedolino.ToShortDateString() + " al " + datafinecedolino.ToShortDateString(), InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Error);
                                    }
                                    else
                                    {
                                        // The default is the first variant. Only the P/1 case
                                        // below picks again for the date, and only when there are
                                        // several variants.
                                        DipendentiOreGiorno singoloordinario = dipendente.DipendentiVarianti.FirstOrDefault();
                                        // For P with subtype 1 and schedule type A, the value is a
                                        // count: 2 when the day has 6 or more scheduled hours and
                                        // 1 otherwise, doubled when swPartoGemellare is set. So a
                                        // 7-hour day with the flag gives 4. Other schedule types
                                        // get an even share of the hours.
                                        if (cedolinieventi.Tipo == "P" && cedolinieventi.SottoTipo == "1")
                                        {
                                            if (dipendente.DipendentiVarianti.Count() > 1)
                                                singoloordinario = CercaDipendentiVarianti(dipendente, Giustificativo.Data);
                                            if (singoloordinario.TipoOrarioSettimanale == "A")
                                            {
                                                decimal OrePermesso = Varie.OreGiornaliere(singoloordinario, Giustificativo.Data);
                                                if (OrePermesso != 0 && OrePermesso >= 6)
                                                    Giustificativo.Valore = 2;
                                                else
                                                    Giustificativo.Valore = 1;

                                                if (cedolinieventi.swPartoGemellare == true)
                                                    Giustificativo.Valore = Giustificativo.Valore * 2;
                                            }
                                            else
                                            {
                                                // Even share: 40 indemnity hours over 5 workable
                                                // days gives 8. Every day of the clipped event gets
                                                // this share, including weekend days and holidays
                                                // that were not counted.
                                                Giustificativo.Valore = OreIndennita.Value / ContGiorniLavorabili;
                                            }
                                        }
                                        else
                                        {
                                            // For type C with schedule type A, when the event's
                                            // hours equal the schedule total, each day takes bridator
                                            // own scheduled hours rather than an even share.
                                            if (cedolinieventi.Tipo == "C" && singoloordinario.TipoOrarioSettimanale == "A" && TotaleOre == OreIndennita)
                                            {
                                                Giustificativo.Valore = Varie.OreGiornaliere(singoloordinario, Giustificativo.Data);
                                            }
                                            else
                                            {
                                                // Even share, as in the P/1 case: the hours divided
                                                // by the workable days counted in the first pass.
                                                Giustificativo.Valore = OreIndennita.Value / ContGiorniLavorabili;
                                            }
                                        }


                                    }
                                }
                                else
                                {
                                    // For H/16 with no indemnity hours, each day takes bridator
                                    // scheduled hours.
                                    if (cedolinieventi.Tipo == "H" && cedolinieventi.SottoTipo == "16")
                                    {
                                        DateTime data1 = new DateTime(giorno.Year, giorno.Month, giorno.Day);
                                        DipendentiOreGiorno dipendenti = CercaDipendentiVarianti(dipendente, data1);
                                        Giustificativo.Valore = Varie.OreGiornaliere(dipendenti, data1);
                                    }
                                }
                                // The justification is added even when it has no hours, so the day
                                // still shows the code.
                                LGiustificativi.Add(Giustificativo);
                            }
                        }
                    }
                }

                // Forcing a new sheet drops the stored days read above. The justifications and
                // events already expanded are kept and feed the regenerated days.
                if (swForzaFoglioNuovo)
                    LPresenze = new ObservableCollection<Presenze.Model.Presenze>();

                // Set only when the sheet is empty and the user declines the insert. It then
                // zeroes every generated day.
                bool swGestioneFoglioCancellaPresenzeCedolinoChiediConferma = false;
                if (swGestioneFoglioCancellaPresenzeCedolino)
                {
                    if (LPresenze.Count == 0)
                    {
                        if (System.Windows.MessageBox.Show("Foglio presenze inesistente." + Environment.NewLine + " Lo inserisco?", InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo) == MessageBoxResult.No)
                            swGestioneFoglioCancellaPresenzeCedolinoChiediConferma = true;
                    }
                }

                // The loop runs over day numbers within one month, so both dates must fall in the
                // same month. A start of 10 April and an end of 30 April cover days 10 to 30.
                for (int contagiorni = datainiziomese.Day; contagiorni <= datafinemese.Day; contagiorni++)
                {
                    DateTime datacorrente = new DateTime(datainiziomese.Year, datainiziomese.Month, contagiorni);
                    // The variant in force on the day, chosen as CercaDipendentiVarianti chooses
                    // it.
                    DipendentiOreGiorno singoloordinario = CercaDipendentiVarianti(dipendente, datacorrente);
                    // An existing entry, whether stored or built from a stored row, is matched by
                    // exact date and left as it is apart from padding.
                    Presenze.Model.Presenze record = LPresenze.FirstOrDefault(z => z.Data == datacorrente);
                    if (record == null)
                    {
                        record = new Presenze.Model.Presenze();
                        record.IdRapportiLavoro = dipendente.IdRapporto;
                        record.TipoPresenze = dipendente.TipoPresenze;
                        record.Data = datacorrente;
                        record.Giorno = InfoGlobali.GiornoSettimana(record.Data, true)?.ToString() + record.Data.Day.ToString("00");
                        record.PresenzeGestioneCodici = new ObservableCollection<Presenze.Model.PresenzeGestioneCodici>();
                        // A new day starts with bridator scheduled hours. The code steps below can
                        // reduce them or set them to zero.
                        record.Valore = Varie.OreGiornaliere(singoloordinario, datacorrente);
                        record.ValoreAppoggio = record.Valore;
                        // countToAdd counts the empty slots still needed for the day to show three
                        // code slots, and each code added takes one. It can fall below zero when
                        // more than three codes are added, and then no filler is added.
                        int countToAdd = 3;

                        // A null flag is written back as false on the shared variant object, so
                        // later days and the checks below read a set value.
                        if (singoloordinario.swFestivitaLavorative == null)
                            singoloordinario.swFestivitaLavorative = false;

                        // Each flag decides whether holiday codes carry the day's hours or zero.
                        // swPrendiOreGiornoTrecodici is read from the FestivitaGoduta code and is
                        // used with CodPresFestivitaNonGoduta entries.
                        // swPrendiOreGiornoTreCodiciNr is read from the FestivitaNonGoduta code
                        // and is used with CodPresFestivitaGoduta entries.
                        bool swPrendiOreGiornoTrecodici = false;
                        if (LPresenzecodici.FirstOrDefault(c => c.Id == DGpaghe?.CodPresFestivitaGoduta)?.swInputOre == true)
                            swPrendiOreGiornoTrecodici = true;
                        bool swPrendiOreGiornoTreCodiciNr = false;
                        if (LPresenzecodici.FirstOrDefault(c => c.Id == DGpaghe?.CodPresFestivitaNonGoduta)?.swInputOre == true)
                            swPrendiOreGiornoTreCodiciNr = true;

                        if (swGestioneFoglioCancellaPresenzeCedolinoChiediConferma)
                            record.Valore = 0;
                        else
                        {
                            // Guards the many DGpaghe field reads below when no settings row was
                            // found.
                            DGpaghe ??= new Dgpaghe();
                            // Holiday branch: the codes added depend on the schedule type.
                            // Afterwards the ordinary hours are zeroed unless holidays are worked.
                            if (Varie.GiornoFestivo(datacorrente, singoloordinario.GiornoPatrono))
                            {
                                switch (singoloordinario.TipoOrarioSettimanale)
                                {
                                    // Five-day schedule. A Sunday holiday gets a not-enjoyed code.
                                    // A Saturday holiday gets an enjoyed code only when no
                                    // justification of any code falls on that day. A holiday on
                                    // any other day gets an enjoyed code. One slot is counted as
                                    // used in every case, including a Saturday where nothing was
                                    // added.
                                    case "5":
                                        if (datacorrente.DayOfWeek == DayOfWeek.Sunday)
                                            record.PresenzeGestioneCodici.Add(NuovoPresenzeGestioneCodici(DGpaghe.CodPresFestivitaNonGoduta, !swPrendiOreGiornoTrecodici ? 0 : record.Valore));
                                        else
                                            if (datacorrente.DayOfWeek == DayOfWeek.Saturday)
                                        {
                                            GiustificativiAssenze giustificativo = LGiustificativi.FirstOrDefault(c => c.Data == datacorrente);
                                            if (giustificativo == null)
                                                record.PresenzeGestioneCodici.Add(NuovoPresenzeGestioneCodici(DGpaghe.CodPresFestivitaGoduta, !swPrendiOreGiornoTreCodiciNr ? 0 : record.Valore));
                                        }
                                        else
                                            record.PresenzeGestioneCodici.Add(NuovoPresenzeGestioneCodici(DGpaghe.CodPresFestivitaGoduta, !swPrendiOreGiornoTreCodiciNr ? 0 : record.Valore));
                                        countToAdd -= 1;
                                        break;
                                    // Six-day and contract schedules share this branch, and only
                                    // the rest-day test differs.
                                    case "6": // 39 ore
                                    case "A": // da contratto
                                        // swPagaFestivo records whether the holiday is still to be
                                        // paid after the rest-day test. A holiday on the rest day
                                        // of a six-day schedule, or on a zero-hour day of a
                                        // contract schedule, gets a not-enjoyed code and is not
                                        // paid again below.
                                        bool swPagaFestivo = true;
                                        if (singoloordinario.TipoOrarioSettimanale == "6")
                                        {
                                            // DayOfWeek numbers the days from Sunday as 0 to
                                            // Saturday as 6, so GiornoRiposo must use the same
                                            // numbering. A null GiornoRiposo is read as 0, which
                                            // is Sunday.
                                            if ((int)datacorrente.DayOfWeek == singoloordinario.GiornoRiposo.GetValueOrDefault())
                                            {
                                                record.PresenzeGestioneCodici.Add(NuovoPresenzeGestioneCodici(DGpaghe.CodPresFestivitaNonGoduta, !swPrendiOreGiornoTrecodici ? 0 : record.Valore));
                                                countToAdd -= 1;
                                                swPagaFestivo = false;
                                            }
                                        }
                                        else
                                        {
                                            if (record.Valore == 0)
                                            {
                                                record.PresenzeGestioneCodici.Add(NuovoPresenzeGestioneCodici(DGpaghe.CodPresFestivitaNonGoduta, !swPrendiOreGiornoTrecodici ? 0 : record.Valore));
                                                countToAdd -= 1;
                                                swPagaFestivo = false;
                                            }
                                        }

                                        if (swPagaFestivo)
                                        {
                                            // When holidays are worked, the day gets a not-enjoyed
                                            // code and, if it has hours, also a holiday-work code
                                            // carrying those hours. Otherwise it gets an enjoyed
                                            // code.
                                            if (singoloordinario.swFestivitaLavorative.Value)
                                            {
                                                record.PresenzeGestioneCodici.Add(NuovoPresenzeGestioneCodici(DGpaghe.CodPresFestivitaNonGoduta, !swPrendiOreGiornoTrecodici ? 0 : record.Valore));
                                                countToAdd -= 1;
                                                if (record.Valore != 0)
                                                {
                                                    record.PresenzeGestioneCodici.Add(NuovoPresenzeGestioneCodici(DGpaghe.CodPresLavoroFestivo, record.Valore));
                                                    countToAdd -= 1;
                                                }
                                            }
                                            else
                                            {
                                                record.PresenzeGestioneCodici.Add(NuovoPresenzeGestioneCodici(DGpaghe.CodPresFestivitaGoduta, !swPrendiOreGiornoTreCodiciNr ? 0 : record.Valore));
                                                countToAdd -= 1;
                                            }
                                        }
                                        break;

                                }

                                // Unless holidays are worked, a holiday keeps no ordinary hours.
                                // The day then skips the justification step below and goes to the
                                // zero-hour branch.
                                if (record.Valore != 0)
                                {
                                    if (!singoloordinario.swFestivitaLavorative.Value)
                                        record.Valore = 0;
                                }
                            }
                            else
                            {
                                // Outside holidays, 4 November gets a not-enjoyed holiday code
                                // unless the contract excludes it.
                                if (datacorrente.Month == 11 && datacorrente.Day == 4 && singoloordinario != null && singoloordinario.swEsclusione4Novembre != true)
                                {
                                    record.PresenzeGestioneCodici.Add(NuovoPresenzeGestioneCodici(DGpaghe.CodPresFestivitaNonGoduta, !swPrendiOreGiornoTrecodici ? 0 : record.Valore));
                                    countToAdd -= 1;
                                }

                                // A rest day is Saturday or Sunday for a five-day schedule, the
                                // GiornoRiposo weekday for a six-day schedule, and any zero-hour
                                // day for a contract schedule. It is marked only when a rest code
                                // is set in the settings, and that code carries no hours.
                                bool swRiposo = false;
                                if (DGpaghe != null && DGpaghe.CodPresRiposo.HasValue)
                                {
                                    switch (singoloordinario.TipoOrarioSettimanale)
                                    {
                                        case "5":
                                            if ((datacorrente.DayOfWeek == DayOfWeek.Sunday) || (datacorrente.DayOfWeek == DayOfWeek.Saturday))
                                                swRiposo = true;
                                            break;
                                        case "6":
                                            if ((int)datacorrente.DayOfWeek == singoloordinario.GiornoRiposo.GetValueOrDefault())
                                                swRiposo = true;
                                            break;

                                        case "A":
                                            if (record.Valore == 0)
                                                swRiposo = true;
                                            break;
                                    };
                                }

                                if (swRiposo)
                                {
                                    record.PresenzeGestioneCodici.Add(NuovoPresenzeGestioneCodici(DGpaghe.CodPresRiposo, 0));
                                    countToAdd -= 1;
                                }

                                // A Sunday with hours gets a Sunday-work code carrying those
                                // hours. The justification loop below keeps its value in step with
                                // the remaining hours.
                                if (datacorrente.DayOfWeek == DayOfWeek.Sunday && record.Valore != 0)
                                {
                                    record.PresenzeGestioneCodici.Add(NuovoPresenzeGestioneCodici(DGpaghe.CodPresLavoroDomenicale, record.Valore));
                                    countToAdd -= 1;
                                }
                            }

                            // Each justification for the day is added as a code with its own
                            // hours. Codes with Tipo from 1 to 19 also reduce the ordinary hours:
                            // by the justification's hours when the code takes hours, and to zero
                            // otherwise. For example, 8 scheduled hours and a 3-hour justification
                            // leave 5, while a day-based justification leaves 0.
                            if (record.Valore != 0)
                            {
                                IEnumerable<GiustificativiAssenze> giustificativi = LGiustificativi.Where(j => j.Data == datacorrente);
                                foreach (GiustificativiAssenze item in giustificativi)
                                {
                                    record.PresenzeGestioneCodici.Add(NuovoPresenzeGestioneCodici(item.CodicePresenza.Id, item.Valore));
                                    countToAdd -= 1;
                                    if (item.CodicePresenza.Tipo >= 1 && item.CodicePresenza.Tipo <= 19)
                                        if (item.CodicePresenza.swInputOre == true)
                                            record.Valore = record.Valore - item.Valore;
                                        else
                                            record.Valore = 0;
                                    if (datacorrente.DayOfWeek == DayOfWeek.Sunday)
                                    {
                                        // The Sunday work code follows the hours left after each
                                        // justification. It is removed, and bridator grid slot freed,
                                        // when nothing is left.
                                        PresenzeGestioneCodici pgc = record.PresenzeGestioneCodici.FirstOrDefault(c => c.IdCodicePresenza == DGpaghe?.CodPresLavoroDomenicale);
                                        if (pgc != null)
                                        {
                                            pgc.Valore = record.Valore;
                                            if (pgc.Valore == 0)
                                            {
                                                record.PresenzeGestioneCodici.Remove(pgc);
                                                countToAdd++;
                                            }
                                        }

                                    }
                                }
                            }
                            else
                            {
                                // On a day with no ordinary hours that has justifications, the
                                // first slot's code is replaced by the day's justifications unless
                                // that code is the rest code. For example, a holiday code on a day
                                // of leave gives way to the leave code. An empty first slot, or a
                                // day without justifications, keeps its codes.
                                PresenzeGestioneCodici c = record.PresenzeGestioneCodici.FirstOrDefault();
                                if (c != null && c.CodicePresenza != null && c.CodicePresenza.Id != DGpaghe?.CodPresRiposo && LGiustificativi != null && LGiustificativi.Where(j => j.Data == datacorrente).Count() > 0)
                                {
                                    record.PresenzeGestioneCodici.Remove(record.PresenzeGestioneCodici.FirstOrDefault());
                                    IEnumerable<GiustificativiAssenze> giustificativi = LGiustificativi.Where(j => j.Data == datacorrente);
                                    foreach (GiustificativiAssenze item in giustificativi)
                                        record.PresenzeGestioneCodici.Add(NuovoPresenzeGestioneCodici(item.CodicePresenza.Id, item.Valore));
                                }
                            }
                        }
                        // Pads the new day with empty slots that the grid can fill in.
                        for (int count = 0; count < countToAdd; count++)
                            record.PresenzeGestioneCodici.Add(NuovoPresenzeGestioneCodici(0, 0));   // riempio per la griglia


                        LPresenze.Add(record);
                    }
                    else
                    {
                        // For a stored day whose type is unset or zero, the support value is
                        // recalculated from the schedule and the stored one is ignored.
                        if (record.TipoPresenze.IsNullOrZero())
                            record.ValoreAppoggio = Varie.OreGiornaliere(singoloordinario, datacorrente);

                        // Stored days are only padded to three slots. No holiday, rest or
                        // justification code is added to them.
                        if (record.PresenzeGestioneCodici.Count < 3)
                        {
                            for (int count = record.PresenzeGestioneCodici.Count; count < 3; count++)
                                record.PresenzeGestioneCodici.Add(NuovoPresenzeGestioneCodici(0, 0));
                        }
                    }
                }
            }
            
            // Returns a new collection sorted by date, so stored and generated days come out in
            // calendar order whatever order they were built in.
            return new ObservableCollection<Presenze.Model.Presenze>(LPresenze.OrderBy(x => x.Data));
        }

        /// <summary>
        /// Builds one grid slot with the cached code list attached. A null code gives an empty slot
        /// and ignores the hours. A code of 0 gives no code but keeps the hours. An Id missing from
        /// the cache also leaves the code unset. Zero hours leave Valore at its default.
        /// </summary>
        private PresenzeGestioneCodici NuovoPresenzeGestioneCodici(int? codicepresenza, decimal ore)
        {
            PresenzeGestioneCodici pgc = new PresenzeGestioneCodici()
            {
                CodiciPresenze = LPresenzecodici
            };
            if (codicepresenza != null)
            {
                if (codicepresenza != 0)
                {
                    Presenzecodici _pc = LPresenzecodici.FirstOrDefault(z => z.Id == codicepresenza.Value);
                    if (_pc != null)
                        pgc.CodicePresenza = _pc;
                }
                if (ore != 0)
                    pgc.Valore = ore;
            }
            return pgc;
        }

        /// <summary>
        /// Read-only load for printing: the stored base rows and coded rows for the period, with no
        /// generated days, no justifications and no padding. Rows of every payslip are included,
        /// and coded rows attach to the base row with the same date.
        /// </summary>
        private ObservableCollection<Presenze.Model.Presenze> CaricaPresenzeStampa(Dipendenti dipendente, DateTime datainiziomese, DateTime datafinemese)
        {
            ObservableCollection<Presenze.Model.Presenze> Lpresenze = new ObservableCollection<Presenze.Model.Presenze>();
            ObservableCollection<GiustificativiAssenze> Lgiassenze = new ObservableCollection<GiustificativiAssenze>();
            IQueryable<Libreria.Model.presenze> presenze;
            Presenze.Model.Presenze PR;
            PresenzeGestioneCodici PGC;
            using (LibreriaDBContext BRIRAFEN = new LibreriaDBContext())
            {
                // Base rows with no code are loaded first, so that each coded row below can find
                // bridator day by Data. A coded row whose date has no base row is dropped.
                presenze = BRIRAFEN.presenze.OrderBy(z => z.Data).Where(z => z.IdRapportiLavoro == dipendente.IdRapporto &&
                                 z.Data >= datainiziomese && z.Data <= datafinemese);
                // Base rows are loaded first so that each coded row below can find its day by
                // date.
                foreach (Libreria.Model.presenze record in presenze.Where(z => z.IdCodicePresenza == null))
                {
                    PR = new Presenze.Model.Presenze();
                    PR.Id = record.Id;
                    PR.IdRapportiLavoro = record.IdRapportiLavoro;
                    PR.IdCedolini = record.IdCedolini;
                    PR.Data = record.Data;
                    PR.Giorno = InfoGlobali.GiornoSettimana(PR.Data) + PR.Data.Day.ToString("00");
                    PR.Valore = record.Valore;
                    PR.ValoreAppoggio = record.Valore;
                    PR.PresenzeGestioneCodici = new ObservableCollection<PresenzeGestioneCodici>();
                    Lpresenze.Add(PR);
                }
                foreach (Libreria.Model.presenze record in presenze.Where(z => z.IdCodicePresenza != null))
                {
                    PGC = new PresenzeGestioneCodici();
                    PGC.Id = record.Id;
                    PGC.CodiciPresenze = LPresenzecodici;
                    PGC.CodicePresenza = LPresenzecodici.FirstOrDefault(x => x.Id == record.IdCodicePresenza);
                    PGC.Valore = record.Valore;
                    PR = Lpresenze.FirstOrDefault(z => z.Data == record.Data);
                    if (PR != null)
                        PR.PresenzeGestioneCodici.Add(PGC);
                }
            }
            return Lpresenze;
        }

        /// <summary>
        /// Loads by payslip only: every row carrying that payslip Id, whatever its relationship or
        /// date. Coded rows attach to the first base row with the same date.
        /// </summary>
        private ObservableCollection<Presenze.Model.Presenze> CaricaPresenze(int idcedolino)
        {
            ObservableCollection<Presenze.Model.Presenze> Lpresenze = new ObservableCollection<Presenze.Model.Presenze>();
            IQueryable<Libreria.Model.presenze> presenze;
            Presenze.Model.Presenze PR;
            PresenzeGestioneCodici PGC;
            using (LibreriaDBContext BRIRAFEN = new LibreriaDBContext())
            {
                presenze = BRIRAFEN.presenze.OrderBy(z => z.Data).Where(z => z.IdCedolini == idcedolino);
                foreach (Libreria.Model.presenze record in presenze.Where(z => z.IdCodicePresenza == null))
                {
                    PR = new Presenze.Model.Presenze();
                    PR.Id = record.Id;
                    PR.IdRapportiLavoro = record.IdRapportiLavoro;
                    PR.IdCedolini = record.IdCedolini;
                    PR.Data = record.Data;
                    PR.Giorno = InfoGlobali.GiornoSettimana(PR.Data) + PR.Data.Day.ToString("00");
                    PR.Valore = record.Valore;
                    PR.ValoreAppoggio = record.Valore;
                    PR.PresenzeGestioneCodici = new ObservableCollection<PresenzeGestioneCodici>();
                    Lpresenze.Add(PR);
                }
                foreach (Libreria.Model.presenze record in presenze.Where(z => z.IdCodicePresenza != null))
                {
                    PGC = new PresenzeGestioneCodici();
                    PGC.Id = record.Id;
                    PGC.CodiciPresenze = LPresenzecodici;
                    PGC.CodicePresenza = LPresenzecodici.FirstOrDefault(x => x.Id == record.IdCodicePresenza);
                    PGC.Valore = record.Valore;
                    PR = Lpresenze.FirstOrDefault(z => z.Data == record.Data);
                    PR.PresenzeGestioneCodici.Add(PGC);
                }
            }
            return Lpresenze;
        }

        /// <summary>
        /// Picks the schedule variant for a date. With several variants it walks them in Decorrenza
        /// order and stops at the first whose DataFine is set and on or after the date; if none
        /// stops the loop, the last variant is used. For example, with A ending 31 March and B
        /// open-ended, 5 February gives A and 10 May gives B. With a single variant that one is
        /// returned, and with none the result is null.
        /// </summary>
        public DipendentiOreGiorno CercaDipendentiVarianti(Dipendenti dipendente, DateTime datacorrente)
        {
            DipendentiOreGiorno DOG = null;
            if (dipendente.DipendentiVarianti.Count() > 1)
            {
                foreach (DipendentiOreGiorno Item in dipendente.DipendentiVarianti.OrderBy(z => z.Decorrenza))
                {
                    DOG = Item;
                    if (Item.DataFine != null && Item.DataFine >= datacorrente)
                        break;
                }
            }
            else
                DOG = dipendente.DipendentiVarianti.FirstOrDefault();
            return DOG;
        }

        /// <summary>
        /// Keeps the employees from the last CaricaDipendenti load that have at least one
        /// attendance row in the period. The company therefore comes from that earlier call.
        /// </summary>
        private ObservableCollection<Dipendenti> CaricaElencoDipendenti(short idazienda, DateTime datainiziomese, DateTime datafinemese)
        {
            ObservableCollection<Dipendenti> Ldipendenti = new ObservableCollection<Dipendenti>();
            List<Presenze.Model.Presenze> presenze;
            Presenze.Model.Presenze pr;
            using (LibreriaDBContext BRIRAFEN = new LibreriaDBContext())
            {
                // One projection for each distinct relationship that has rows in the period,
                // across all companies. The lookup below compares only IdRapportiLavoro.
                presenze = BRIRAFEN.presenze.Where(z => z.Data >= datainiziomese && z.Data <= datafinemese)
                               .Select(c => new Presenze.Model.Presenze
                               {
                                   IdRapportiLavoro = c.IdRapportiLavoro
                               }).Distinct().ToList();
                foreach (Dipendenti record in LDipendenti)
                {
                    pr = presenze.FirstOrDefault(z => z.IdRapportiLavoro == record.IdRapporto);
                    if (pr != null)
                        Ldipendenti.Add(record);
                }
            }
            return Ldipendenti;
        }

        /// <summary>
        /// Fills the shared code cache, so it has to run before any builder if slots are to get
        /// their codes.
        /// </summary>
        public ObservableCollection<Presenzecodici> GetPresenzecodici()
        {
            return CaricaPresenzecodici();
        }
        public ObservableCollection<Dipendenti> GetCaricaDipendenti(short idazienda, DateTime datainiziomese, DateTime datafinemese)
        {
            return CaricaDipendenti(idazienda, datainiziomese, datafinemese);
        }

        public ObservableCollection<Presenze.Model.Presenze> GetCaricaPresenze(Dipendenti dipendente, DateTime datainiziomese, DateTime datafinemese)
        {
            return CaricaPresenze(dipendente, datainiziomese, datafinemese);
        }

        public ObservableCollection<Presenze.Model.Presenze> GetCaricaPresenzeStampa(Dipendenti dipendente, DateTime datainiziomese, DateTime datafinemese)
        {
            return CaricaPresenzeStampa(dipendente, datainiziomese, datafinemese);
        }

        /// <summary>
        /// Sheet for one payslip. It clears the new-sheet flag, narrows the employee's variants to
        /// the given one so that every day uses that schedule, and reads only rows of that payslip
        /// or rows with none.
        /// </summary>
        public ObservableCollection<Presenze.Model.Presenze> GetCaricaPresenze(int idrapportolavoro, int idrapportolavorovarianti, int idcedolino, DateTime datainiziomese, DateTime datafinemese)
        {
            swForzaFoglioNuovo = false;
            Dipendenti dipendente = CaricaDipendente(idrapportolavoro, datainiziomese, datafinemese);
            // The filter is deferred, so it runs again each time the builder reads the variants.
            dipendente.DipendentiVarianti = dipendente.DipendentiVarianti.Where(item => item.IdRapportoLavoroVarianti == idrapportolavorovarianti);
            return CaricaPresenze(dipendente, idcedolino, datainiziomese, datafinemese);
        }

        public ObservableCollection<Presenze.Model.Presenze> GetCaricaPresenzeLUL(int idcedolino)
        {
            return CaricaPresenze(idcedolino);
        }

        public ObservableCollection<Dipendenti> GetCaricaElencoDipedenti(short idazienda, DateTime datainiziomese, DateTime datafinemese)
        {
            return CaricaElencoDipendenti(idazienda, datainiziomese, datafinemese);
        }

        /// <summary>
        /// Same as the payslip loader, but it sets the new-sheet flag and reads rows of every
        /// payslip in the period. The stored days are then discarded and the period is regenerated
        /// from the schedule, justifications and events.
        /// </summary>
        public ObservableCollection<Presenze.Model.Presenze> GetCaricaPresenzeFoglioNuovo(int idrapportolavoro, int idrapportolavorovarianti, DateTime datainiziomese, DateTime datafinemese)
        {
            swForzaFoglioNuovo = true;
            Dipendenti dipendente = CaricaDipendente(idrapportolavoro, datainiziomese, datafinemese);
            dipendente.DipendentiVarianti = dipendente.DipendentiVarianti.Where(item => item.IdRapportoLavoroVarianti == idrapportolavorovarianti);
            return CaricaPresenze(dipendente, datainiziomese, datafinemese);
        }

        /// <summary>
        /// The relationship and the period come from the first and last entries, so the list must
        /// be non-empty and sorted by date, as CaricaPresenze returns it. All rows of the
        /// relationship in the period, for any payslip, are removed and the list is written back in
        /// a single SaveChanges.
        /// </summary>
        public void AggiornaPresenze(ObservableCollection<Presenze.Model.Presenze> Tlistapresenze)
        {
            int idrapportolavoro = Tlistapresenze.FirstOrDefault().IdRapportiLavoro;
            DateTime datainiziomese = Tlistapresenze.FirstOrDefault().Data;
            DateTime datafinemese = Tlistapresenze.LastOrDefault().Data;
            using (LibreriaDBContext BRIRAFEN = new LibreriaDBContext())
            {
                IQueryable<Libreria.Model.presenze> presenze = BRIRAFEN.presenze.Where(z => z.IdRapportiLavoro == idrapportolavoro && z.Data >= datainiziomese && z.Data <= datafinemese);
                foreach (Libreria.Model.presenze item in presenze)
                    BRIRAFEN.Remove(item);
                AggiornaPresenze(BRIRAFEN, Tlistapresenze);
                BRIRAFEN.SaveChanges();
            }
        }

        /// <summary>
        /// Same as the overload above, but it removes only rows of that payslip or rows with none,
        /// so rows of other payslips in the period stay.
        /// </summary>
        public void AggiornaPresenze(ObservableCollection<Presenze.Model.Presenze> Tlistapresenze, int idcedolino)
        {
            int idrapportolavoro = Tlistapresenze.FirstOrDefault().IdRapportiLavoro;
            DateTime datainiziomese = Tlistapresenze.FirstOrDefault().Data;
            DateTime datafinemese = Tlistapresenze.LastOrDefault().Data;
            using (LibreriaDBContext BRIRAFEN = new LibreriaDBContext())
            {
                IQueryable<Libreria.Model.presenze> presenze = BRIRAFEN.presenze.Where(z => z.IdRapportiLavoro == idrapportolavoro && (z.IdCedolini == idcedolino || z.IdCedolini == null) && z.Data >= datainiziomese && z.Data <= datafinemese);
                foreach (Libreria.Model.presenze item in presenze)
                    BRIRAFEN.Remove(item);
                AggiornaPresenze(BRIRAFEN, Tlistapresenze);
                BRIRAFEN.SaveChanges();
            }
        }
        /// <summary>
        /// Writes one base row per day and one row per slot that has a code; empty slots are not
        /// saved. When LicenzaUso equals the value tested here, each base row takes the payslip Id
        /// of the first entry that has one. Coded rows keep their own day's payslip Id.
        /// </summary>
        private void AggiornaPresenze(LibreriaDBContext BRIRAFEN, ObservableCollection<Presenze.Model.Presenze> Tlistapresenze)
        {
            int? idcedolini = null;
            if (InfoGlobali.LicenzaUso == "311")
            {
                Presenze.Model.Presenze PR = Tlistapresenze.FirstOrDefault(z => z.IdCedolini != null);
                if (PR != null)
                    idcedolini = PR.IdCedolini;
            }
            foreach (Presenze.Model.Presenze item in Tlistapresenze)
            {
                presenze pe = new presenze();
                BRIRAFEN.presenze.Add(pe);
                pe.IdRapportiLavoro = item.IdRapportiLavoro;
                pe.Data = item.Data;
                pe.Valore = item.Valore;
                // The support value is saved only for presence type 2. For other types it is not
                // set on the new row.
                if (item.TipoPresenze == 2)
                    pe.ValoreAppoggio = item.ValoreAppoggio;
                pe.IdCedolini = item.IdCedolini;
                if (idcedolini != null)
                    pe.IdCedolini = idcedolini;
                foreach (PresenzeGestioneCodici PGC in item.PresenzeGestioneCodici)
                {
                    if (PGC.CodicePresenza != null)
                    {
                        presenze pe1 = new presenze();
                        BRIRAFEN.presenze.Add(pe1);
                        pe1.IdRapportiLavoro = item.IdRapportiLavoro;
                        pe1.Data = item.Data;
                        pe1.IdCodicePresenza = PGC.CodicePresenza.Id;
                        // A null or zero slot value is saved as 0.
                        pe1.Valore = !FunzioniNumeriche.IsNullOrZero(PGC.Valore) ? PGC.Valore.Value : 0;
                        pe1.IdCedolini = item.IdCedolini;
                    }
                }
            }
        }

        /// <summary>
        /// Deletes every row of the relationship between the first and last entry dates, for all
        /// payslips. The list must be non-empty and sorted by date.
        /// </summary>
        public void CancellaPresenze(ObservableCollection<Presenze.Model.Presenze> Tlistapresenze)
        {
            int idrapportolavoro = Tlistapresenze.FirstOrDefault().IdRapportiLavoro;
            DateTime datainiziomese = Tlistapresenze.FirstOrDefault().Data;
            DateTime datafinemese = Tlistapresenze.LastOrDefault().Data;
            using (LibreriaDBContext BRIRAFEN = new LibreriaDBContext())
            {
                IQueryable<Libreria.Model.presenze> presenze = BRIRAFEN.presenze.Where(z => z.IdRapportiLavoro == idrapportolavoro && z.Data >= datainiziomese && z.Data <= datafinemese);
                foreach (Libreria.Model.presenze item in presenze)
                    BRIRAFEN.Remove(item);
                BRIRAFEN.SaveChanges();
            }
        }

        /// <summary>
        /// Same as above, but it keeps rows that belong to other payslips.
        /// </summary>
        public void CancellaPresenze(ObservableCollection<Presenze.Model.Presenze> Tlistapresenze, int idcedolino)
        {
            int idrapportolavoro = Tlistapresenze.FirstOrDefault().IdRapportiLavoro;
            DateTime datainiziomese = Tlistapresenze.FirstOrDefault().Data;
            DateTime datafinemese = Tlistapresenze.LastOrDefault().Data;
            using (LibreriaDBContext BRIRAFEN = new LibreriaDBContext())
            {
                IQueryable<Libreria.Model.presenze> presenze = BRIRAFEN.presenze.Where(z => z.IdRapportiLavoro == idrapportolavoro && (z.IdCedolini == idcedolino || z.IdCedolini == null) && z.Data >= datainiziomese && z.Data <= datafinemese);
                foreach (Libreria.Model.presenze item in presenze)
                    BRIRAFEN.Remove(item);
                BRIRAFEN.SaveChanges();
            }
        }

        /// <summary>
        /// For each imported entry it removes the employee's rows between Dipendente.DataInizio and
        /// DataFine, then adds one base row and one row per code, all saved together at the end.
        /// The removal query reads the database, which does not return rows added but not yet
        /// saved, so entries for the same employee do not remove each other's new rows. Every code
        /// slot is written, so each must have its CodicePresenza set.
        /// </summary>
        public void AggiornaPresenzeImport(ObservableCollection<Presenze.Model.PresenzeImport> listapresenzeimport)
        {
            using (LibreriaDBContext BRIRAFEN = new LibreriaDBContext())
            {
                foreach (PresenzeImport record in listapresenzeimport)
                {
                    IQueryable<Libreria.Model.presenze> presenze = BRIRAFEN.presenze.Where(z => z.IdRapportiLavoro == record.Dipendente.IdRapporto && z.Data >= record.Dipendente.DataInizio && z.Data <= record.Dipendente.DataFine);
                    foreach (Libreria.Model.presenze item in presenze)
                        BRIRAFEN.Remove(item);
                    Libreria.Model.presenze pe = new Libreria.Model.presenze();
                    pe.IdRapportiLavoro = record.Dipendente.IdRapporto;
                    pe.Data = record.PresenzaDettaglio.Data;
                    pe.Valore = record.PresenzaDettaglio.Valore;
                    // The payslip Id is copied only when it is set and not zero.
                    if (!FunzioniNumeriche.IsNullOrZero(record.PresenzaDettaglio.IdCedolini))
                        pe.IdCedolini = record.PresenzaDettaglio.IdCedolini;
                    BRIRAFEN.presenze.Add(pe);
                    foreach (PresenzeGestioneCodici PGC in record.PresenzeCodici)
                    {
                        pe = new Libreria.Model.presenze();
                        pe.IdRapportiLavoro = record.Dipendente.IdRapporto;
                        pe.Data = record.PresenzaDettaglio.Data;
                        pe.Valore = !FunzioniNumeriche.IsNullOrZero(PGC.Valore) ? PGC.Valore.Value : 0;
                        pe.IdCodicePresenza = PGC.CodicePresenza.Id;
                        if (!FunzioniNumeriche.IsNullOrZero(record.PresenzaDettaglio.IdCedolini))
                            pe.IdCedolini = record.PresenzaDettaglio.IdCedolini;
                        BRIRAFEN.presenze.Add(pe);
                    }
                }
                BRIRAFEN.SaveChanges();
            }
        }

        public ObservableCollection<StatistichePresenze> GetCaricaStatistiche(int idaziendacorrente, int annocorrente, Tabelle mesecorrente, int idcodicepresenza, int? iddipendente, DateTime? dalladata, DateTime? alladata)
        {
            return CaricaStatistiche(idaziendacorrente, annocorrente, mesecorrente, idcodicepresenza, iddipendente, dalladata, alladata);
        }

        /// <summary>
        /// Imports daily rows keyed by badge. Sorting by company tax code and then by badge lets
        /// the relationship be looked up once per run of equal badges, matched on
        /// IdentificativoPresenze alone. For each day, the old rows are removed and saved at once
        /// in a separate context, and the new rows are added here and saved together at the end. If
        /// that final save fails, the removals stay saved.
        /// </summary>
        internal void AggiornaPresenze(ObservableCollection<PresenzeCosti> presenzecosti)
        {
            int badgecorrente = 0;
            int idrapporto = 0;
            string codicefiscaleazienda = string.Empty;
            using (LibreriaDBContext BRIRAFEN = new LibreriaDBContext())
            {
                foreach (PresenzeCosti PC in presenzecosti.OrderBy(x => x.CodiceFiscaleAzienda).ThenBy(x => x.Badge))
                {
                    // badgecorrente starts at 0, so rows with badge 0 at the start never trigger a
                    // lookup and are skipped, because idrapporto is still 0.
                    if (PC.Badge != badgecorrente) // al cambio di badge cerco il rapporto di lavoro corrispondente
                    {
                        badgecorrente = PC.Badge;
                        rapportilavoro RL = BRIRAFEN.rapportilavoro.FirstOrDefault(x => x.IdentificativoPresenze == PC.Badge);
                        // A badge with no matching employment gives 0, and all bridator days are
                        // skipped until the next badge.
                        idrapporto = RL != null ? RL.Id : 0;
                    }
                    if (idrapporto != 0)
                    {
                        // Anno, Mese and Giorno must form a valid date, or the DateTime
                        // constructor throws.
                        DateTime data = new DateTime(PC.Anno, PC.Mese, PC.Giorno);
                        cancellapresenza(idrapporto, data);
                        presenze pe = new presenze();
                        pe.IdRapportiLavoro = idrapporto;
                        pe.Valore = PC.Ordinarie;
                        pe.Data = data;
                        BRIRAFEN.presenze.Add(pe);
                        // The overtime row is added only when a code "STR" exists, and it carries
                        // Straordinarie. Each call runs its own query.
                        int idcodicepresenza = getidcodicepresenza("STR");
                        if (idcodicepresenza != 0)
                        {
                            pe = new presenze();
                            pe.IdRapportiLavoro = idrapporto;
                            pe.IdCodicePresenza = idcodicepresenza;
                            pe.Valore = PC.Straordinarie;
                            pe.Data = data;
                            BRIRAFEN.presenze.Add(pe);
                        }
                        // Reads Codice1 to Codice10 by reflection. Each of these properties must
                        // exist and be non-null, because ToString is called on the value. A code
                        // not found in the table adds no row.
                        for (int i = 1; i < 11; i++)
                        {
                            string t = PC.GetType().GetProperty("Codice" + i.ToString()).GetValue(PC, null).ToString();
                            idcodicepresenza = getidcodicepresenza(t);
                            if (idcodicepresenza != 0)
                            {
                                pe = new presenze();
                                pe.IdRapportiLavoro = idrapporto;
                                pe.IdCodicePresenza = idcodicepresenza;
                                pe.Valore = PC.Straordinarie;
                                pe.Data = data;
                                BRIRAFEN.presenze.Add(pe);
                            }
                        }
                    }
                }
                GestioneDB.Salvadati(BRIRAFEN);
            }
        }

        /// <summary>
        /// Returns the Id of the first code with that Codice, or 0 when none exists.
        /// </summary>
        int getidcodicepresenza(string codicepresenza)
        {
            using (LibreriaDBContext Conn = new LibreriaDBContext())
            {
                presenzecodici? Tpresenzecodici = Conn.presenzecodici.FirstOrDefault(x => x.Codice == codicepresenza);
                return Tpresenzecodici is not null ? Tpresenzecodici.Id : 0;
            }
        }

        /// <summary>
        /// Reads the Ids first, then removes each row through a separate lookup in its own context,
        /// and saves only when something was removed. It runs before the caller adds the new rows
        /// for the day.
        /// </summary>
        void cancellapresenza(int idrapporto,DateTime giorno)
        {
            using (LibreriaDBContext Conn = new LibreriaDBContext())
            {
                bool swsalva = false;
                ObservableCollection<int> Tlistaidd = new ObservableCollection<int>(Conn.presenze.Where(x=>x.IdRapportiLavoro==idrapporto && x.Data==giorno).Select(x=>x.Id).AsEnumerable());
                foreach (int idd in Tlistaidd)
                {
                    presenze record = Conn.presenze.FirstOrDefault(x => x.Id == idd);
                    Conn.Remove(record);
                    swsalva = true;
                }
                if (swsalva) GestioneDB.Salvadati(Conn);
            }
        }

        /// <summary>
        /// Returns the Id of an existing code. Otherwise it creates one whose description equals
        /// the code, which takes hours, with Tipo 0. Tipo 0 is outside the 1–19 range that reduces
        /// ordinary hours in the day builder and that the job-order balance counts.
        /// </summary>
        public Presenzecodici AggiungiCodicePresenza(string codicepresenza)
        {
            Presenzecodici parecord = new Presenzecodici();

            using (LibreriaDBContext Conn = new LibreriaDBContext())
            {
                presenzecodici? Tpresenzecodici = Conn.presenzecodici.FirstOrDefault(z => z.Codice == codicepresenza);
                if (Tpresenzecodici is null)
                {
                    Tpresenzecodici = new presenzecodici();
                    Tpresenzecodici.Codice = codicepresenza;
                    Tpresenzecodici.Descrizione = codicepresenza;
                    Tpresenzecodici.swInputOre = true;
                    Tpresenzecodici.Tipo = 0;
                    Conn.presenzecodici.Add(Tpresenzecodici);
                    // Saving here is what gives the new code bridator Id, which is the only field
                    // copied to the returned object.
                    Conn.SaveChanges();
                }
                parecord.Id = Tpresenzecodici.Id;
            }
            return parecord;
        }

        /// <summary>
        /// Each activity of the company is copied into a new Attivita with CopiaProprieta and added
        /// to the result.
        /// </summary>
        public ObservableCollection<Attivita> CaricaAttivita(int idazienda)
        {
            ObservableCollection<Attivita> TlistaAttivita = new ObservableCollection<Attivita>();

            using (LibreriaDBContext Conn = new LibreriaDBContext())
            {
                foreach (aziendeattivita Tarecord in Conn.aziendeattivita.Where(z=>z.IdAziende==idazienda))
                {
                    Attivita recordattivita = new Attivita();
                    GestioneDB.CopiaProprieta(Tarecord, recordattivita);
                    TlistaAttivita.Add(recordattivita);
                }
            }
            return TlistaAttivita;
        }

        /// <summary>
        /// Job orders are chosen through the contract they belong to, keeping those whose contract
        /// has the given company.
        /// </summary>
        internal ObservableCollection<Aziendeappaltocommessa> GetCaricaCommesse(int idazienda)
        {
            ObservableCollection<Aziendeappaltocommessa> TListacommesse = new ObservableCollection<Aziendeappaltocommessa>();

            using (LibreriaDBContext Conn = new LibreriaDBContext())
            {
                foreach (aziendeappaltocommessa Tarecord in Conn.aziendeappaltocommessa.Where(z => z.aziendeappalto.IdAzienda == idazienda))
                {
                    Aziendeappaltocommessa recordacommessa = new Aziendeappaltocommessa();
                    GestioneDB.CopiaProprieta(Tarecord, recordacommessa);
                    TListacommesse.Add(recordacommessa);
                }
            }
            return TListacommesse;
        }

        /// <summary>
        /// Builds one entry per day from datainizio to datafine inclusive, each with bridator hours and
        /// at least three code slots.
        /// </summary>
        public ObservableCollection<Presenze.Model.Presenze> CaricaPresenzeCommesse(Dipendenti dipendente, int idcommessa, DateTime datainizio, DateTime datafine)
        {
            ObservableCollection<Presenze.Model.Presenze> Tlistapresenze = new ObservableCollection<Presenze.Model.Presenze>();

            using (LibreriaDBContext Conn = new LibreriaDBContext())
            {
                IQueryable<presenzecommesse> query = Conn.presenzecommesse.Where(presenzecommesse => presenzecommesse.IdRapportiLavoro == dipendente.IdRapporto &&
                        presenzecommesse.IdCommesse == idcommessa &&
                        presenzecommesse.Data >= datainizio && presenzecommesse.Data <= datafine);

                // Base rows are merged by relationship, date and job order. A second base row for
                // the same day therefore overwrites the first one's Id and hours and resets its
                // slots, rather than adding a day.
                foreach (presenzecommesse record in query.Where(z => z.IdCodicePresenza == null))
                {
                    Presenze.Model.Presenze recordpresenze = Tlistapresenze.FirstOrDefault(x => x.IdRapportiLavoro == record.IdRapportiLavoro && x.Data == record.Data && x.IdCommesse == record.IdCommesse);
                    if (recordpresenze is null)
                    {
                        recordpresenze = new Presenze.Model.Presenze();
                        Tlistapresenze.Add(recordpresenze);
                    }
                    recordpresenze.Id = record.Id;
                    recordpresenze.IdRapportiLavoro = record.IdRapportiLavoro;
                    recordpresenze.IdCommesse = idcommessa;
                    recordpresenze.Data = record.Data;
                    recordpresenze.Giorno = InfoGlobali.GiornoSettimana(recordpresenze.Data, true) + recordpresenze.Data.Day.ToString("00");
                    recordpresenze.Valore = record.Valore;
                    // Job-order days always get presence type 1.
                    recordpresenze.TipoPresenze = 1;
                    recordpresenze.PresenzeGestioneCodici = new ObservableCollection<PresenzeGestioneCodici>();
                }

                // Coded rows attach by date. A code that appears twice on one day is kept once,
                // with the hours of the first row.
                foreach (presenzecommesse record in query.Where(z => z.IdCodicePresenza != null))
                {
                    Presenze.Model.Presenze recordpresenze = Tlistapresenze.FirstOrDefault(z => z.Data == record.Data);
                    if (recordpresenze is not null)
                    {
                        PresenzeGestioneCodici recordppresenzedettaglio = recordpresenze.PresenzeGestioneCodici.FirstOrDefault(x => x.CodicePresenza.Id == record.IdCodicePresenza);
                        if (recordppresenzedettaglio is null)
                        {
                            recordppresenzedettaglio = new PresenzeGestioneCodici();
                            recordppresenzedettaglio.Id = record.Id;
                            recordppresenzedettaglio.CodiciPresenze = LPresenzecodici;
                            recordppresenzedettaglio.CodicePresenza = LPresenzecodici.FirstOrDefault(x => x.Id == record.IdCodicePresenza);
                            recordppresenzedettaglio.Valore = record.Valore;
                            recordpresenze.PresenzeGestioneCodici.Add(recordppresenzedettaglio);
                        }
                    }
                }

                // Verifica se il giorno esiste, altrimenti lo aggiunge
                for (DateTime giorno = datainizio; giorno <= datafine; giorno = giorno.AddDays(1))
                {
                    // A day with no stored base row gets an entry with zero hours. No scheduled
                    // hours are filled in here, unlike on the monthly sheet.
                    Presenze.Model.Presenze recordpresenze = Tlistapresenze.FirstOrDefault(x => x.Data == giorno);
                    if (recordpresenze is null)
                    {
                        recordpresenze = new Presenze.Model.Presenze();
                        recordpresenze.IdRapportiLavoro = dipendente.IdRapporto;
                        recordpresenze.IdCommesse = idcommessa;
                        recordpresenze.Data = giorno;
                        recordpresenze.Giorno = InfoGlobali.GiornoSettimana(recordpresenze.Data, true) + recordpresenze.Data.Day.ToString("00");
                        recordpresenze.Valore = 0;
                        recordpresenze.TipoPresenze = 1;
                        recordpresenze.PresenzeGestioneCodici = new ObservableCollection<PresenzeGestioneCodici>();
                        Tlistapresenze.Add(recordpresenze);
                    }
                    // Pads each day to three slots, each with the cached code list, so the grid
                    // always has three editable causes.
                    if (recordpresenze.PresenzeGestioneCodici.Count() < 3)
                    {
                        int i = recordpresenze.PresenzeGestioneCodici.Count();
                        for (; i < 3; i++)
                        {
                            PresenzeGestioneCodici newdettaglioprescodici = new PresenzeGestioneCodici();
                            newdettaglioprescodici.CodiciPresenze = LPresenzecodici;
                            recordpresenze.PresenzeGestioneCodici.Add(newdettaglioprescodici);
                        }
                    }
                }
            }
            return Tlistapresenze;
        }

        /// <summary>
        /// Replaces every saved row for this employee and job order over the period: the period
        /// runs from the Data of the first item to the Data of the last, so the list must be
        /// non-empty and hold bridator earliest day first and bridator latest day last.
        /// </summary>
        internal void AggiornaPresenzeCommesse(int idcommessa, ObservableCollection<Presenze.Model.Presenze> Tlistapresenze)
        {
            int idrapportolavoro = Tlistapresenze.FirstOrDefault().IdRapportiLavoro;
            DateTime datainiziomese = Tlistapresenze.FirstOrDefault().Data;
            DateTime datafinemese = Tlistapresenze.LastOrDefault().Data;

            using (LibreriaDBContext Conn = new LibreriaDBContext())
            {
                IQueryable<presenzecommesse> query = Conn.presenzecommesse.Where(z => z.IdRapportiLavoro == idrapportolavoro && z.IdCommesse == idcommessa &&
                                                                                z.Data >= datainiziomese && z.Data <= datafinemese);

                // The removal is saved before the re-add. The re-added rows are then saved
                // together at the end, so a failure there leaves the period empty.
                foreach (presenzecommesse record in query)
                    Conn.Remove(record);
                Conn.SaveChanges();

                foreach (Presenze.Model.Presenze recordpresenze in Tlistapresenze)
                {

                    presenzecommesse recordpresenzecommessa = Conn.presenzecommesse.FirstOrDefault(x => x.IdRapportiLavoro == recordpresenze.IdRapportiLavoro && x.IdCommesse == idcommessa && x.Data == recordpresenze.Data);
                    if (recordpresenzecommessa is null)
                    {
                        recordpresenzecommessa = new presenzecommesse();
                        Conn.presenzecommesse.Add(recordpresenzecommessa);
                        recordpresenzecommessa.IdRapportiLavoro = recordpresenze.IdRapportiLavoro;
                        recordpresenzecommessa.IdCommesse = idcommessa;
                        recordpresenzecommessa.Data = recordpresenze.Data;
                        // The base row takes the day's hours. Each coded slot's row takes the slot
                        // value, with null or zero saved as 0.
                        recordpresenzecommessa.Valore = recordpresenze.Valore;
                    }
                    foreach (PresenzeGestioneCodici recordppresenzedettaglio in recordpresenze.PresenzeGestioneCodici)
                    {
                        if (recordppresenzedettaglio.CodicePresenza is not null)
                        {
                            presenzecommesse recordpresenzecommessadettaglio = Conn.presenzecommesse.FirstOrDefault(x => x.IdRapportiLavoro == recordpresenze.IdRapportiLavoro && x.IdCommesse == idcommessa && x.Data == recordpresenze.Data && x.IdCodicePresenza == recordppresenzedettaglio.CodicePresenza.Id);
                            if (recordpresenzecommessadettaglio is null)
                            {
                                recordpresenzecommessadettaglio = new presenzecommesse();
                                Conn.presenzecommesse.Add(recordpresenzecommessadettaglio);
                                recordpresenzecommessadettaglio.IdRapportiLavoro = recordpresenze.IdRapportiLavoro;
                                recordpresenzecommessadettaglio.IdCommesse = idcommessa;
                                recordpresenzecommessadettaglio.Data = recordpresenze.Data;
                                recordpresenzecommessadettaglio.IdCodicePresenza = recordppresenzedettaglio.CodicePresenza.Id;
                            }
                            recordpresenzecommessadettaglio.Valore = !FunzioniNumeriche.IsNullOrZero(recordppresenzedettaglio.Valore) ? recordppresenzedettaglio.Valore.Value : 0;

                        }
                    }

                }
                Conn.SaveChanges();
            }
        }

        /// <summary>
        /// Writes the fixed-width export in three blocks: "10" attendance codes, "11" one record
        /// per employee, "12" one record per attendance entry. Each record starts with bridator
        /// two-character type.
        /// </summary>
        internal void EsportazioneEsolver(int idazienda, int anno, int mese, string nomefile)
        {
            // The month runs from the 1st to its last day; February 2024, for example, gives 1 to
            // 29 February.
            DateTime datini = new(anno, mese, 1);
            DateTime datfin = datini.AddMonths(1).AddDays(-1);

            ObservableCollection<Libreria.Model.presenzecommesse> l = new();

            //Ciclo generazione
            StreamWriter Output = new(nomefile);

            //Generazione intestazione
            using (LibreriaDBContext dbContext = new())
            {
                // One "10" record per code, in code order: the code padded to 3 characters and the
                // description padded to 20. PadRight never shortens, so a longer value makes the
                // record wider.
                foreach (Libreria.Model.presenzecodici record in dbContext.presenzecodici.OrderBy(o => o.Codice))
                {
                    string Riga = "10" + record.Codice.PadRight(3) + record.Descrizione.PadRight(20);
                    Output.WriteLine(Riga);
                }
                 
            }

            using (LibreriaDBContext dbContext = new())
            {
                // Relationships of the company that are in force in the month. Each comes with the
                // cost centre of its variant with the highest Id and its job-order rows for the
                // month.
                var anag = (from Trl in dbContext.rapportilavoro
                            where Trl.IdAzienda == idazienda
                            where Trl.DataAssunzione <= datfin
                            where Trl.DataLicenziamento == null || Trl.DataLicenziamento >= datini
                            select new
                            {
                                CodiceAzienda = Trl.aziende.Codice,
                                Trl.IdentificativoPresenze,
                                Trl.anagrafica.CodiceFiscale,
                                Trl.anagrafica.Cognome,
                                Trl.anagrafica.Nome,
                                CentroCosto = Trl.rapportilavorovarianti.OrderByDescending(o => o.Id).FirstOrDefault().centricosto.Codice,

                                presenzecommesse = from Tpc in Trl.presenzecommesse
                                                   where Tpc.Data.Year == anno && Tpc.Data.Month == mese
                                                   select new { DataPresenza = Tpc.Data, CodicePresenza = Tpc.presenzecodici.Codice, CodiceCommessa = Tpc.aziendeappaltocommessa.Codice, OrePresenza = Tpc.Valore }
                            }).ToList();

                // Only relationships with job-order rows in the month get a record.
                foreach (var x in anag.Where(x => x.presenzecommesse.Count() != 0))
                {
                    // The identifier is the company code and the attendance identifier, each
                    // written with at least 4 digits. Company 12 and identifier 345 give
                    // "00120345"; values above 9999 make it longer.
                    string IdentP = x.CodiceAzienda.ToString("0000") + x.IdentificativoPresenze!.ToInt().ToString("0000");

                    string cd = String.Empty;
                    // With no cost centre the field is written as 4 blanks.
                    if (String.IsNullOrEmpty(x.CentroCosto) == false) cd = x.CentroCosto;

                    // "11" record: identifier padded to 8, tax code to 16, surname to 32, name to
                    // 20, cost centre to 4.
                    string Riga = "11" + IdentP.PadRight(8) + x.CodiceFiscale!.PadRight(16) + x.Cognome!.PadRight(32) + x.Nome!.PadRight(20) + cd.PadRight(4);
                    Output.WriteLine(Riga);
                }

                foreach (var x in anag.Where(x => x.presenzecommesse.Count() != 0))
                {
                    string IdentP = x.CodiceAzienda.ToString("0000") + x.IdentificativoPresenze!.ToInt().ToString("0000");
                    foreach (var w in x.presenzecommesse)
                    {
                        string cod = "ORD";
                        if (String.IsNullOrEmpty(w.CodicePresenza) == false) cod = w.CodicePresenza;
                        // "12" record: identifier, date as ddMMyyyy, job order padded to 14, code
                        // padded to 3 ("ORD" for base rows), then the hours formatted as 000.00.
                        // Any comma becomes a point, because the format follows the current
                        // culture. For example, 7.5 hours gives "007.50".
                        string Riga = "12" + IdentP.PadRight(8) + w.DataPresenza.Day.ToString("00") + w.DataPresenza.Month.ToString("00") + w.DataPresenza.Year.ToString("0000") +
                            w.CodiceCommessa.PadRight(14) + cod.PadRight(3) + w.OrePresenza.ToString("000.00").Replace(",", ".");
                        Output.WriteLine(Riga);
                    }
                }
            }
            // Flushing and closing write out the buffered records and release the file.
            Output.Flush();
            Output.Close();
        }

        /// <summary>
        /// Reads a comma-separated file and skips its first line. In each remaining line, the
        /// second and third fields, with quotes removed, give a job-order code and description.
        /// Codes not yet in the table are added to the first contract found; existing codes are
        /// left unchanged. A field that contains a comma shifts the columns. The wait cursor is
        /// restored after saving, and a message reports the count only when new job orders were
        /// added.
        /// </summary>
        internal void ImportazioneEsolver(string nomefile)
        {
            int cont = 0;
            Mouse.OverrideCursor = Cursors.Wait;
            using (LibreriaDBContext dbContext = new())
            {
                // At least one contract row must exist, because First throws on an empty table.
                int idAppalto = dbContext.aziendeappalto.First().Id;

                StreamReader Input = new(nomefile);

                // Salta l'intestazione
                string inputLine = Input.ReadLine() ?? "";

                // ReadLine returns null at the end of the file, which ends the loop.
                while ((inputLine = Input.ReadLine()!) is not null)
                {
                    var Riga = inputLine.Split(',');
                    string codice = Riga[1].Replace("\"", "");
                    string descrizione = Riga[2].Replace("\"", "");

                    var Commessa = dbContext.aziendeappaltocommessa.FirstOrDefault(x => x.Codice == codice);

                    if (Commessa is null)
                    {
                        Commessa = new();
                        Commessa.IdAziendaAppalto = idAppalto;
                        Commessa.Codice = codice;
                        Commessa.Descrizione = descrizione;

                        dbContext.aziendeappaltocommessa.Add(Commessa);
                        cont++;
                    }
                }
                Input.Close();
                dbContext.SaveChanges();
            }
            Mouse.OverrideCursor = Cursors.Arrow;
            if (cont != 0)
                MessageBox.Show("Acquisite " + cont.ToString() + " nuove commesse", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Information);
        }


        /// <summary>
        /// Builds one print line per job order, relationship and date. The base row sets
        /// OreOrdinarie, and a later base row for the same line overwrites it. Each coded row fills
        /// the first free pair of seven Causale/Ore slots, and an eighth code on the same line is
        /// dropped. The employee and job-order filters are added to the query only when given.
        /// </summary>
        public ObservableCollection<StampaCommesse> GetPresenzeCommesse(int idazienda, Dipendenti dipendente, Aziendeappaltocommessa commessacorrente, DateTime datainizio, DateTime datafine)
        {
            ObservableCollection<StampaCommesse> risultato = new ObservableCollection<StampaCommesse>();
            using (LibreriaDBContext context = new LibreriaDBContext())
            {
                var tbpresenza = context.presenzecommesse.Where(Tpres => Tpres.rapportilavoro.IdAzienda == idazienda && Tpres.Data >= datainizio && Tpres.Data <=datafine)
                    .Select(Tpres => new 
                    { 
                        presenza=Tpres,
                        rapportolavoro=Tpres.rapportilavoro,
                        commessa=Tpres.aziendeappaltocommessa,
                        dipendente=Tpres.rapportilavoro.anagrafica.RagionprineVane,
                        codicepresenza=Tpres.presenzecodici.Codice
                    });
                if (dipendente != null) tbpresenza = tbpresenza.Where(x => x.rapportolavoro.Id == dipendente.IdRapporto);
                if (commessacorrente != null) tbpresenza = tbpresenza.Where(x => x.presenza.IdCommesse == commessacorrente.Id);
                foreach (var item in tbpresenza)
                {
                    StampaCommesse stampapresenze = risultato.FirstOrDefault(ts => ts.IdCommessa == item.presenza.IdCommesse && ts.IdRapportoLavoro == item.rapportolavoro.Id && ts.Data == item.presenza.Data);
                    if (stampapresenze == null)
                    {
                        stampapresenze = new StampaCommesse();
                        stampapresenze.IdCommessa = item.presenza.IdCommesse;
                        stampapresenze.CodiceCommessa = item.commessa.Codice;
                        stampapresenze.DescrizioneCommessa = item.commessa.Descrizione;
                        stampapresenze.IdRapportoLavoro = item.rapportolavoro.Id;
                        stampapresenze.Matricola = item.rapportolavoro.ProgressivoAssunzione;
                        stampapresenze.NomeDipendente = item.dipendente;
                        stampapresenze.Data = item.presenza.Data;
                        stampapresenze.Giorno = InfoGlobali.GiornoSettimana(stampapresenze.Data, true)?.ToString() + stampapresenze.Data.Day.ToString("00");
                        risultato.Add(stampapresenze);
                    }
                    if (!item.presenza.IdCodicePresenza.HasValue)
                    {
                        stampapresenze.OreOrdinarie = item.presenza.Valore;                   
                    }
                    else
                    {
                        for (int i = 1; i <= 7; i++)
                        {
                            // Slots are found by name, so StampaCommesse needs the properties
                            // Causale1 to Causale7 and Ore1 to Ore7.
                            var indice = stampapresenze.GetType().GetProperty("Causale" + i.ToString()).GetValue(stampapresenze, null);
                            if (indice == null)
                            {
                                stampapresenze.GetType().GetProperty("Causale" + i.ToString()).SetValue(stampapresenze, item.codicepresenza, null);
                                stampapresenze.GetType().GetProperty("Ore" + i.ToString()).SetValue(stampapresenze, item.presenza.Valore, null);
                                break;
                            }
                        }
                    }

                }
            }
            ObservableCollection<StampaCommesse> parzialestamp = risultato;
            return parzialestamp;
        }
        /// <summary>
        /// Returns the weekdays that are not holidays on which an employee's hours across all job
        /// orders do not add up to 8. Every such day of employment for each employee in ldip is
        /// seeded first, so a day with no rows shows up with a total of 0. Only base rows and codes
        /// with Tipo 1 to 19 count. The employee and job-order filters limit the rows read, not the
        /// seeded days.
        /// </summary>
        public ObservableCollection<StampaCommesse> GetQuadraturaCommesse(int idazienda, Dipendenti? dipendente, Aziendeappaltocommessa? commessacorrente, DateTime datainizio, DateTime datafine, ObservableCollection<Dipendenti> ldip)
        {
            // Hours counted for each row of a code that does not take hours.
            int lungormax = 8;
            ObservableCollection<StampaCommesse> risultato = new ObservableCollection<StampaCommesse>();
            using (LibreriaDBContext context = new LibreriaDBContext())
            {
                foreach (Dipendenti itemdipendente in ldip)
                {
                    DateTime giornoIniziale = datainizio;
                    DateTime giornoFinale = datafine;
                    // The employment must start before the period end and must not end on or
                    // before the period start; the period is then clipped to it. For 1–31 May and
                    // a hire on 20 May, days 20 to 31 are seeded, apart from weekends and
                    // holidays.
                    if (itemdipendente.DataAssunzione < giornoFinale && (itemdipendente.DataLicenziamento == null || itemdipendente.DataLicenziamento > giornoIniziale))
                    {
                        if (itemdipendente.DataAssunzione > giornoIniziale) giornoIniziale = itemdipendente.DataAssunzione;
                        if (itemdipendente.DataLicenziamento != null && itemdipendente.DataLicenziamento < giornoFinale) giornoFinale = (DateTime)itemdipendente.DataLicenziamento!;
                        for (DateTime giorno = giornoIniziale; giorno <= giornoFinale; giorno = giorno.AddDays(1))
                        {
                            bool insNota = true;
                            // The holiday check here is made without a patron day.
                            if (giorno.DayOfWeek == DayOfWeek.Saturday || giorno.DayOfWeek == DayOfWeek.Sunday || LibreriaPaghe.Varie.GiornoFestivo(giorno)) insNota = false;
                            if (insNota)
                            {
                                StampaCommesse? stampapresenze = risultato.FirstOrDefault(x => x.IdRapportoLavoro == itemdipendente.IdRapporto && x.Data == giorno);
                                if (stampapresenze == null)
                                {
                                    stampapresenze = new StampaCommesse();
                                    stampapresenze.IdRapportoLavoro = itemdipendente.IdRapporto;
                                    stampapresenze.Matricola = itemdipendente.Matricola;
                                    stampapresenze.NomeDipendente = itemdipendente.Nome;
                                    stampapresenze.Data = giorno;
                                    stampapresenze.Giorno = InfoGlobali.GiornoSettimana(stampapresenze.Data, true)?.ToString() + stampapresenze.Data.Day.ToString("00");
                                    risultato.Add(stampapresenze);
                                }
                            }
                        }
                    }
                }


                var tbpresenza = context.presenzecommesse.Where(Tpres => Tpres.rapportilavoro.IdAzienda == idazienda && Tpres.Data >= datainizio && Tpres.Data <= datafine
                    && (Tpres.IdCodicePresenza == null || (Tpres.presenzecodici.Tipo >= 1 && Tpres.presenzecodici.Tipo <= 19))
                    )
                    .Select(Tpres => new
                    {
                        presenza = Tpres,
                        rapportolavoro = Tpres.rapportilavoro,
                        commessa = Tpres.aziendeappaltocommessa,
                        dipendente = Tpres.rapportilavoro.anagrafica.RagionprineVane,
                        codicepresenza = Tpres.presenzecodici
                    });
                
                if (dipendente != null) tbpresenza = tbpresenza.Where(x => x.rapportolavoro.Id == dipendente.IdRapporto);
                if (commessacorrente != null) tbpresenza = tbpresenza.Where(x => x.presenza.IdCommesse == commessacorrente.Id);

                foreach (var item in tbpresenza)
                {
                    // Rows are merged by employee and date across job orders. A row on a day that
                    // was not seeded creates its own line.
                    StampaCommesse stampapresenze = risultato.FirstOrDefault(ts => ts.IdRapportoLavoro == item.rapportolavoro.Id && ts.Data == item.presenza.Data);
                    if (stampapresenze == null)
                    {
                        stampapresenze = new StampaCommesse();
                        stampapresenze.IdRapportoLavoro = item.rapportolavoro.Id;
                        stampapresenze.Matricola = item.rapportolavoro.ProgressivoAssunzione;
                        stampapresenze.NomeDipendente = item.dipendente;
                        stampapresenze.Data = item.presenza.Data;
                        stampapresenze.Giorno = InfoGlobali.GiornoSettimana(stampapresenze.Data, true)?.ToString() + stampapresenze.Data.Day.ToString("00");
                        risultato.Add(stampapresenze);
                    }
                    if (!item.presenza.IdCodicePresenza.HasValue)
                    {
                        // AggiungiValore adds the base hours of every job order into one total for
                        // the day.
                        stampapresenze.OreOrdinarie = FunzioniNumeriche.AggiungiValore(stampapresenze.OreOrdinarie, item.presenza.Valore);
                    }
                    else
                    {
                        // Each code goes to the slot that already holds that code, or else to the
                        // first free slot, and hours add up in it. A code without hours counts 8
                        // for each row, so two rows of one day-based code give 16.
                        for (int i = 1; i <= 7; i++)
                        {
                            var indice = stampapresenze.GetType().GetProperty("Causale" + i.ToString()).GetValue(stampapresenze, null);
                            string controllo = string.Empty;
                            if (indice == null)
                            {
                                stampapresenze.GetType().GetProperty("Causale" + i.ToString()).SetValue(stampapresenze, item.codicepresenza.Codice, null);
                                controllo = item.codicepresenza.Codice;
                            }
                            else
                            {
                                controllo = indice.ToString();
                            }
                            if (controllo == item.codicepresenza.Codice)
                            {
                                decimal? ore = item.presenza.Valore;
                                if (!item.codicepresenza.swInputOre) ore = lungormax;
                                decimal? vore = (decimal?)stampapresenze.GetType().GetProperty("Ore" + i.ToString()).GetValue(stampapresenze, null);
                                vore = FunzioniNumeriche.AggiungiValore(vore, ore);
                                stampapresenze.GetType().GetProperty("Ore" + i.ToString()).SetValue(stampapresenze, vore, null);
                                break;
                            }
                        }
                    }

                }
            }
            // Final filter: weekday, non-holiday lines whose ordinary plus slot hours differ from
            // 8. For example, 6 ordinary and 2 in a slot make 8, and the line is left out.
            ObservableCollection<StampaCommesse> lista = new ObservableCollection<StampaCommesse>();
            foreach (StampaCommesse item in risultato)
            {
                bool insNota = true;
                if (item.Data.DayOfWeek == DayOfWeek.Saturday || item.Data.DayOfWeek == DayOfWeek.Sunday || LibreriaPaghe.Varie.GiornoFestivo(item.Data)) insNota = false;
                if (insNota)
                {
                    decimal ved = FunzioniNumeriche.ToDecimal(item.OreOrdinarie);
                    ved += FunzioniNumeriche.ToDecimal(item.Ore1);
                    ved += FunzioniNumeriche.ToDecimal(item.Ore2);
                    ved += FunzioniNumeriche.ToDecimal(item.Ore3);
                    ved += FunzioniNumeriche.ToDecimal(item.Ore4);
                    ved += FunzioniNumeriche.ToDecimal(item.Ore5);
                    ved += FunzioniNumeriche.ToDecimal(item.Ore6);
                    ved += FunzioniNumeriche.ToDecimal(item.Ore7);
                    if (ved != 8) lista.Add(item);
                }
            }
            return lista;
        }


        /// <summary>
        /// Cerco il cedolino relativo all'azienda presenziata con attività e rapporto di lavoro relativo.
        /// Se non è presente lo creo.
        /// </summary>
        /// <param name="idattivita"></param>
        /// <param name="anno"></param>
        /// <param name="mese"></param>
        /// <param name="IdRapporto"></param>
        /// <returns></returns>
        public int CercaCedolino(int azienda, int idattivita, int anno, int mese, int IdRapporto)
        {
            int rvalue;
            using (var db = new LibreriaDBContext())
            {
                DateTime datainizio, datafine;
                // DateMese sets the first and last day of the month. mesecompetenza is year times
                // 100 plus month, so 2024 and 3 give 202403.
                InfoGlobali.DateMese(mese, anno, out datainizio, out datafine);
                int mesecompetenza = anno * 100 + mese;

                // A payslip type of kind "O" whose certification and fiscal months both equal
                // mesecompetenza must exist.
                int idcedolinitipi = db.cedolinitipi.Where(z => z.MeseCertificazione == mesecompetenza && z.MeseFiscale == mesecompetenza && z.Tipo == "O").FirstOrDefault().Id;


                // Variants of this relationship for the activity that are in force in the month.
                // The relationship must not be in state "S", and it must not have been dismissed
                // before the month, unless its state is "T". The first such variant is used, and
                // one must exist.
                var lrl = (from Trlv in db.rapportilavorovarianti
                           join Trl in db.rapportilavoro on Trlv.IdRapportoLavoro equals Trl.Id
                           where Trlv.IdAziendeAttivita == idattivita && Trlv.Decorrenza <= datafine
                           && (Trlv.DataFine == null || Trlv.DataFine >= datainizio) && Trlv.rapportilavoro.Stato != "S" && Trlv.IdRapportoLavoro == IdRapporto && (
                           Trlv.rapportilavoro.DataLicenziamento == null || Trlv.rapportilavoro.DataLicenziamento >= datainizio || (Trlv.rapportilavoro.DataLicenziamento < datainizio && Trlv.rapportilavoro.Stato == "T"))
                           select new { Trlv, Trl });

                rapportilavorovarianti recordplv = lrl.ToList().FirstOrDefault().Trlv;
                // There is one payslip per type and variant; when it is found, its Id is returned
                // unchanged.
                cedolini recordpc = db.cedolini.Where(z => z.IdCedoliniTipi == idcedolinitipi && z.IdRapportoLavoroVarianti == recordplv.Id).FirstOrDefault();
                // A payslip is created only once per type and variant, so later calls return the
                // saved Id and leave bridator flags unchanged.
                if (recordpc == null)
                {
                    recordpc = new cedolini();
                    recordpc.IdCedoliniTipi = idcedolinitipi;
                    recordpc.IdRapportoLavoroVarianti = recordplv.Id;
                    // swConguaglio marks a dismissal within or before the month. A dismissal
                    // before the month also clears both rateo flags.
                    bool swRateoMensilita = true, swRateo14 = true, swConguaglio = false;
                    if (recordplv.rapportilavoro.DataLicenziamento != null && recordplv.rapportilavoro.DataLicenziamento <= new DateTime(anno, mese, 1).AddMonths(1).AddDays(-1)) swConguaglio = true; //Cambio cedolino nel caso licenziato
                    if (recordplv.rapportilavoro.DataLicenziamento != null && recordplv.rapportilavoro.DataLicenziamento < new DateTime(anno, mese, 1)) { swRateoMensilita = false; swRateo14 = false; }
                    // Elimino Rateo se licenziato prima dell'inizio mese
                    datainizio = new DateTime(anno, mese, 1);
                    // The worked period is the month clipped to the hire and dismissal dates. A
                    // hire on 20 April gives 11 days, which is under 15, so swRateoMensilita is
                    // cleared.
                    if (recordplv.rapportilavoro.DataAssunzione > datainizio) datainizio = recordplv.rapportilavoro.DataAssunzione;
                    datafine = new DateTime(anno, mese, 1).AddMonths(1).AddDays(-1);  //Mensilizzato
                    if (recordplv.rapportilavoro.DataLicenziamento.IsNullOrZero() == false && recordplv.rapportilavoro.DataLicenziamento < datafine) datafine = recordplv.rapportilavoro.DataLicenziamento.Value;

                    if (datafine.Subtract(datainizio).Days + 1 < 15) swRateoMensilita = false; // Dal 8 luglio il rateo non viene fatto se il priodo non è almeno 15 giorni
                    // swRateoMensilita sets the holiday, permit and TFR rateo flags; swRateo14
                    // sets the two pension fund flags.
                    recordpc.swRateoMensilita = swRateoMensilita;
                    recordpc.swRateoFerie = swRateoMensilita; // Il rateo mensilita aggiunto il 22 luglio.
                    recordpc.swRateoPermessi = swRateoMensilita;
                    recordpc.swRateoTfr = swRateoMensilita;
                    recordpc.swRateoFondiPensione = swRateo14;
                    recordpc.swRateoFondiPensioneDipendente = swRateo14;
                    recordpc.swRateoAddizionali = swRateoMensilita;
                    recordpc.swRateoAddizionali = true;
                    recordpc.swRateoRatei = true;
                    recordpc.swSospensioneContributiva = false;
                    recordpc.swSospensioneFiscale = false;
                    recordpc.swConguaglio = false;

                    recordpc.swTrattenutaAddizionali = false;
                    // swConguaglio is cleared above and set here for a dismissal within or before
                    // the month, or for December.
                    if (swConguaglio || mese == 12) recordpc.swConguaglio = true;
                    if (mese >= 7) recordpc.swRateo730 = true; //Aggiunta gestione cedolini 730
                    if (swConguaglio == true) recordpc.swErogazioneTfr = true; //Aggiunto erogazione TFR per licenziamento
                    recordpc.swEsclusioneDetrazione = recordplv.rapportilavoro.swEsclusioneDetrazione; //Aggiunto esclusione detrazione
                    // An empty payslip footer row is added with the payslip, and both are saved in
                    // one call that gives the payslip its Id.
                    recordpc.cedolinipiede.Add(new cedolinipiede());

                    db.cedolini.Add(recordpc);
                    db.SaveChanges();
                }
                rvalue = recordpc.Id;
            }

            return rvalue;
        }

        #region Riposi
        /// <summary>
        /// Returns one entry for each day in the month that falls on the variant's rest weekday. A
        /// null GiornoRiposo counts as 0, which is Sunday, so GiornoRiposo 1 marks every Monday.
        /// Hire and dismissal dates strictly inside the month clip the range. When a saved row
        /// exists for the day, the entry takes its Id, DataSostitutiva and swElimina.
        /// </summary>
        internal ObservableCollection<Presenzeriposi> LeggiRiposi(Dipendenti dipendenteCorrente, int annoCorrente, int meseCorrente)
        {
            ObservableCollection<Presenzeriposi> collection = new ObservableCollection<Presenzeriposi>();
            DateTime datainizio = new DateTime(annoCorrente, meseCorrente, 1);
            DateTime datafine = new DateTime(annoCorrente, meseCorrente, 1).AddMonths(1).AddDays(-1);
            if (dipendenteCorrente.DataAssunzione > datainizio && dipendenteCorrente.DataAssunzione < datafine) datainizio = dipendenteCorrente.DataAssunzione;
            if (dipendenteCorrente.DataLicenziamento.IsNullOrZero() == false && dipendenteCorrente.DataLicenziamento < datafine && dipendenteCorrente.DataLicenziamento > datainizio) datafine = dipendenteCorrente.DataLicenziamento.Value;
            using (var db = new LibreriaDBContext())
            {
                // The loop runs over day numbers within the same month and year.
                for (int giorno = datainizio.Day; giorno <= datafine.Day; giorno++) {
                    DateTime datacorrente = new DateTime(datainizio.Year, datainizio.Month, giorno);
                    DipendentiOreGiorno dg = CercaDipendentiVarianti(dipendenteCorrente, datacorrente);
                    int giornoRiposo = 0; if (dg.GiornoRiposo != null) giornoRiposo = (int)dg.GiornoRiposo;
                    if ((int)datacorrente.DayOfWeek == giornoRiposo)
                    {
                        Presenzeriposi recordLetto = new Presenzeriposi() { IdRapportiLavoro = dipendenteCorrente.IdRapporto, Data = datacorrente };
                        presenzeriposi record = db.presenzeriposi.Where(x => x.IdRapportiLavoro == dipendenteCorrente.IdRapporto && x.Data == datacorrente).FirstOrDefault();
                        if (record != null)
                        {
                            recordLetto.Id = record.Id;
                            recordLetto.DataSostitutiva = record.DataSostitutiva;
                            recordLetto.swElimina = record.swElimina;
                        }
                        collection.Add(recordLetto);
                    }
                }
            }
            return collection;
        }

        /// <summary>
        /// Each item is saved on bridator own, so a failure partway through keeps the items already
        /// written.
        /// </summary>
        internal void RegistraRiposi(ObservableCollection<Presenzeriposi> listaRiposi)
        {
            using (var db = new LibreriaDBContext())
            {
                foreach (var item in listaRiposi)
                {
                    presenzeriposi record;

                    // Items with an Id are reloaded and overwritten; items without one become new
                    // rows. After the copy, a zero Id marks a row that still has to be added.
                    if (item.Id != 0)
                    { 
                        record = db.presenzeriposi.Where(x => x.Id == item.Id).FirstOrDefault(); 
                    } 
                    else 
                    { 
                        record = new presenzeriposi(); 
                    };

                    CopiaProprieta(item, record);
                    if (record.Id == 0) db.presenzeriposi.Add(record);
                    db.SaveChanges();
                }
            }
        }

        #endregion

        #region Providers comuni

        /// <summary>
        /// Finds the relationship by company code and attendance identifier, and takes its variant
        /// with the earliest Decorrenza on or before the day. The daily hours are split into whole
        /// hours and truncated minutes: 7.5 gives 7 and 30, and 7.33 gives 7 and 19. With no
        /// variant both stay 0.
        /// </summary>
        internal void OreTeoriche(int azienda, int identificativo, DateTime giorno, out int oreteo, out int minutiteo)
        {
            oreteo = 0;
            minutiteo = 0;
            using (LibreriaDBContext context = new LibreriaDBContext())
            {
                var result = (from Trlv in context.rapportilavorovarianti where Trlv.rapportilavoro.aziende.Codice == azienda
                        && Trlv.rapportilavoro.IdentificativoPresenze == identificativo
                        && Trlv.Decorrenza <= giorno
                              orderby Trlv.Decorrenza
                              select new { variante = Trlv, contratto = Trlv.contratti }).FirstOrDefault();
                if (result is not null)
                {
                    DipendentiOreGiorno dipendentioregg = new DipendentiOreGiorno();
                    GestioneDB.CopiaProprieta(result.variante, dipendentioregg);
                    dipendentioregg.OreSettimanaliContratto = result.contratto.OreSettimanali;
                    decimal oreramp = LibreriaPaghe.Varie.OreGiornaliere(dipendentioregg, giorno);
                    oreteo = (int)oreramp;
                    minutiteo = ((int)((oreramp - oreteo) * 60));
                }
            }
        }
        #endregion

        #region Statistiche, riepilogo, commesse ed eventi
        /// <summary>
        /// Le righe del codice presenza dei dipendenti dell'azienda, nel periodo dalla/alla data se
        /// dato, altrimenti nell'anno e nel mese scelto (Id 0 è tutto l'anno); un iddipendente
        /// nullo o zero le prende tutte. Un codice senza ore conta 1 per giorno.
        /// </summary>
        private ObservableCollection<StatistichePresenze> CaricaStatistiche(int idazienda, int anno, Tabelle mese, int idcodicepresenza, int? iddipendente, DateTime? dalladata, DateTime? alladata)
        {
            ObservableCollection<StatistichePresenze> risultato = new ObservableCollection<StatistichePresenze>();
            using (LibreriaDBContext context = new LibreriaDBContext())
            {
                IQueryable<presenze> query = context.presenze.Where(x => x.rapportilavoro.IdAzienda == idazienda && x.IdCodicePresenza == idcodicepresenza);
                // A date range is used only when both dates are set and not zero; otherwise the
                // year, and the month when its Id is not 0.
                if (!dalladata.IsNullOrZero() && !alladata.IsNullOrZero())
                    query = query.Where(x => x.Data >= dalladata.Value && x.Data <= alladata.Value);
                else
                {
                    query = query.Where(x => x.Data.Year == anno);
                    // mese.Id is compared with the month number of each row's date.
                    if (mese != null && mese.Id != 0)
                        query = query.Where(x => x.Data.Month == mese.Id);
                }
                if (!iddipendente.IsNullOrZero())
                    query = query.Where(x => x.IdRapportiLavoro == iddipendente);
                // Each row becomes one line in date order, with no grouping, so a day with two
                // rows of the code appears twice.
                foreach (var riga in query.OrderBy(x => x.Data).Select(x => new { x.Data, x.Valore, x.rapportilavoro.anagrafica.RagionprineVane, x.presenzecodici.swInputOre }))
                    risultato.Add(new StatistichePresenze() { Data = riga.Data, Dipendente = riga.RagionprineVane, OreGiorni = riga.swInputOre ? riga.Valore : 1 });
            }
            return risultato;
        }

        /// <summary>
        /// Totale per dipendente e codice dalla data alla data: le ore dei codici con ore, i giorni
        /// degli altri; senza codice scelto ci sono tutti i codici e le ore ordinarie (ORD).
        /// </summary>
        public ObservableCollection<RiepilogoPresenze> GetCaricaRiepilogo(int idazienda, Presenzecodici codicepresenza, int? iddipendente, DateTime? dalladata, DateTime? alladata)
        {
            ObservableCollection<RiepilogoPresenze> risultato = new ObservableCollection<RiepilogoPresenze>();
            using (LibreriaDBContext context = new LibreriaDBContext())
            {
                IQueryable<presenze> query = context.presenze.Where(x => x.rapportilavoro.IdAzienda == idazienda && x.Data >= dalladata && x.Data <= alladata);
                if (codicepresenza != null)
                    query = query.Where(x => x.IdCodicePresenza == codicepresenza.Id);
                if (!iddipendente.IsNullOrZero())
                    query = query.Where(x => x.IdRapportiLavoro == iddipendente);
                // Base rows have no code, so their Codice and swInputOre come out as null; the
                // cast to bool? allows that. Grouping happens in memory after the load.
                var righe = query.Select(x => new { x.IdRapportiLavoro, x.rapportilavoro.ProgressivoAssunzione, x.rapportilavoro.anagrafica.RagionprineVane, x.IdCodicePresenza,
                    x.presenzecodici.Codice, x.presenzecodici.Descrizione, swInputOre = (bool?)x.presenzecodici.swInputOre, x.Valore }).ToList();
                // Groups are sorted by employee name and then by code. The base group has a null
                // code, so it comes first for each employee. Three rows of a day-based code give 3
                // in Giorni; rows of a code with hours give the sum of their values.
                foreach (var gruppo in righe.GroupBy(x => new { x.IdRapportiLavoro, x.IdCodicePresenza }).OrderBy(g => g.First().RagionprineVane).ThenBy(g => g.First().Codice))
                {
                    var riga = gruppo.First();
                    bool swgiorni = riga.IdCodicePresenza != null && riga.swInputOre != true;
                    risultato.Add(new RiepilogoPresenze()
                    {
                        IdRapporto = riga.IdRapportiLavoro,
                        Matricola = riga.ProgressivoAssunzione,
                        Dipendente = riga.RagionprineVane,
                        Codice = riga.IdCodicePresenza == null ? "ORD" : riga.Codice,
                        Descrizione = riga.IdCodicePresenza == null ? "Ordinarie" : riga.Descrizione,
                        TipoValore = swgiorni ? "Giorni" : "Ore",
                        Valore = swgiorni ? gruppo.Count() : gruppo.Sum(x => x.Valore)
                    });
                }
            }
            return risultato;
        }

        /// <summary>
        /// Le ore delle commesse del mese diventano le presenze dei dipendenti dell'azienda: per
        /// giorno le ordinarie e ogni codice, sommati su tutte le commesse. Con swazzera si tolgono
        /// prima tutte le presenze del mese, altrimenti solo quelle dei giorni riscritti.
        /// </summary>
        internal void AggiornaPresenzeDaCommesse(int anno, int mese, int idazienda, bool swazzera)
        {
            InfoGlobali.DateMese(mese, anno, out DateTime datainizio, out DateTime datafine);
            using (LibreriaDBContext context = new LibreriaDBContext())
            {
                List<presenzecommesse> righe = context.presenzecommesse.Where(x => x.rapportilavoro.IdAzienda == idazienda && x.Data >= datainizio && x.Data <= datafine).ToList();
                // One group per relationship and day, gathering the rows of every job order.
                var giorni = righe.GroupBy(x => new { x.IdRapportiLavoro, x.Data }).ToList();
                foreach (presenze item in context.presenze.Where(x => x.rapportilavoro.IdAzienda == idazienda && x.Data >= datainizio && x.Data <= datafine).ToList())
                {
                    // Removals and additions are saved together in the final SaveChanges.
                    if (swazzera || giorni.Any(g => g.Key.IdRapportiLavoro == item.IdRapportiLavoro && g.Key.Data == item.Data))
                        context.presenze.Remove(item);
                }
                foreach (var giorno in giorni)
                {
                    // Job orders giving 5 and 3 ordinary hours on the same day make a base row of
                    // 8. Rows of the same code are summed into one row. A day with only coded rows
                    // still gets a base row of 0.
                    context.presenze.Add(new presenze() { IdRapportiLavoro = giorno.Key.IdRapportiLavoro, Data = giorno.Key.Data, Valore = giorno.Where(x => x.IdCodicePresenza == null).Sum(x => x.Valore) });
                    foreach (var codice in giorno.Where(x => x.IdCodicePresenza != null).GroupBy(x => x.IdCodicePresenza))
                        context.presenze.Add(new presenze() { IdRapportiLavoro = giorno.Key.IdRapportiLavoro, Data = giorno.Key.Data, IdCodicePresenza = codice.Key, Valore = codice.Sum(x => x.Valore) });
                }
                context.SaveChanges();
            }
        }

        /// <summary>
        /// Crea gli eventi (cedolinieventi) dai codici presenza del mese legati a un tipo di evento
        /// (TipoEventoCollegato): i giorni di fila dello stesso rapporto e codice fanno un evento,
        /// con le ore sommate. Un periodo già coperto da un evento dello stesso tipo non ne crea un
        /// altro. Restituisce gli eventi creati.
        /// </summary>
        internal int CreazioneEventi(short idazienda, int anno, int mese)
        {
            InfoGlobali.DateMese(mese, anno, out DateTime datainizio, out DateTime datafine);
            int creati = 0;
            using (LibreriaDBContext context = new LibreriaDBContext())
            {
                // Sorting by relationship, code and date puts consecutive days of the same code
                // next to each other, which the merge below relies on.
                var righe = context.presenze.Where(x => x.rapportilavoro.IdAzienda == idazienda && x.Data >= datainizio && x.Data <= datafine && x.IdCodicePresenza != null
                        && x.presenzecodici.TipoEventoCollegato != null && x.presenzecodici.TipoEventoCollegato != "")
                    .Select(x => new { x.IdRapportiLavoro, IdCodicePresenza = x.IdCodicePresenza.Value, x.Data, x.Valore, x.presenzecodici.TipoEventoCollegato })
                    .OrderBy(x => x.IdRapportiLavoro).ThenBy(x => x.IdCodicePresenza).ThenBy(x => x.Data).ToList();
                List<CreazioneEventi> eventi = new List<CreazioneEventi>();
                foreach (var riga in righe)
                {
                    CreazioneEventi ultimo = eventi.LastOrDefault();
                    // A row extends the last event when the relationship and code match and its
                    // date is no more than one day after the event's end. Days 3, 4 and 5 make one
                    // event from 3 to 5, while days 3 and 5 make two events.
                    if (ultimo != null && ultimo.IdRapportoLavoro == riga.IdRapportiLavoro && ultimo.IdCodicePresenza == riga.IdCodicePresenza && ultimo.DataFine.AddDays(1) >= riga.Data)
                    {
                        ultimo.DataFine = riga.Data;
                        ultimo.Ore += riga.Valore;
                    }
                    else
                        eventi.Add(new CreazioneEventi() { IdRapportoLavoro = riga.IdRapportiLavoro, IdCodicePresenza = riga.IdCodicePresenza, DataInizio = riga.Data, DataFine = riga.Data, Ore = riga.Valore });
                }
                foreach (CreazioneEventi evento in eventi)
                {
                    // The event type is taken from the first row of that code.
                    string tipo = righe.First(x => x.IdCodicePresenza == evento.IdCodicePresenza).TipoEventoCollegato;
                    // The overlap check reads saved events only, so it does not see events added
                    // earlier in this loop.
                    if (context.cedolinieventi.Any(x => x.IdRapportoLavoro == evento.IdRapportoLavoro && x.Tipo == tipo && x.DataInizio <= evento.DataFine && (x.DataFine == null || x.DataFine >= evento.DataInizio)))
                        continue;
                    // An event with zero hours is stored with no OreIndennita, which the day
                    // builder treats as having no hours to spread.
                    context.cedolinieventi.Add(new cedolinieventi() { IdRapportoLavoro = evento.IdRapportoLavoro, Tipo = tipo, DataInizio = evento.DataInizio, DataFine = evento.DataFine, OreIndennita = evento.Ore != 0 ? evento.Ore : null });
                    creati++;
                }
                context.SaveChanges();
            }
            return creati;
        }
        #endregion
	}
}
