using GestioneAnagrafica.Model;
using Libreria;
using Libreria.DataContext;
using Libreria.GestioneTabelle;
using Microsoft.EntityFrameworkCore;
using System;
using System.Collections.ObjectModel;
using System.Linq;

namespace StampaMalattie.DataAccess
{
    /// <summary>
    /// Reads the sickness events (cedolinieventi of type M) of a company's employees: the sheets of
    /// the events paid in the pay slips of a month, and the list of the events open in a month.
    /// The rows are filled as the pay-slip calculation fills its sickness sheet.
    /// </summary>
    public class SampaMalattieProvider
    {
        /// <summary>
        /// One sheet per sickness event with calculation rows on the company's pay slips of the
        /// month (competence yyyymm); empty without a company.
        /// </summary>
        public ObservableCollection<Model.StampaMalattie> GetMalattie(Aziende azienda, int anno, int mese)
        {
            var lista = new ObservableCollection<Model.StampaMalattie>();
            if (azienda == null) return lista;
            int mesecompetenza = anno * 100 + mese;
            InfoGlobali.DateMese(mese, anno, out DateTime iniziomese, out DateTime finemese);
            using (var db = new LibreriaDBContext())
            {
                var righe = db.cedolinieventicalcoli
                    .Where(c => c.cedolinieventi.Tipo == "M" && c.cedolini.cedolinitipi.MeseCompetenza == mesecompetenza && c.cedolini.rapportilavorovarianti.rapportilavoro.IdAzienda == azienda.Id)
                    .Select(c => new
                    {
                        Calcolo = c,
                        Evento = c.cedolinieventi,
                        Variante = c.cedolini.rapportilavorovarianti,
                        Rapporto = c.cedolini.rapportilavorovarianti.rapportilavoro,
                        Anagrafica = c.cedolini.rapportilavorovarianti.rapportilavoro.anagrafica,
                        TipoMalattia = c.cedolini.rapportilavorovarianti.qualifiche.TipoMalattia,
                        Settore = c.cedolini.rapportilavorovarianti.contratti.settori.Tipo,
                        Edilizia = c.cedolini.rapportilavorovarianti.contratti.swEdilizia,
                        Patrono = c.cedolini.rapportilavorovarianti.aziendeattivita.aziendesedi.GiornoPatrono,
                        Aggiuntivi = c.cedolini.rapportilavorovarianti.aziendeattivita.aziendeattivitaenti.Where(e => e.aziendeenti.TipoEnte == 1215).Select(e => e.aziendeenti.swCtrMalattiaAggiuntivi).FirstOrDefault()
                    }).AsNoTracking().ToList();
                foreach (var evento in righe.GroupBy(x => x.Evento.Id).OrderBy(g => g.First().Anagrafica.RagionprineVane))
                {
                    var x = evento.First();
                    Model.StampaMalattie r = NuovaRiga(azienda, anno, mese, x.Rapporto, x.Anagrafica, x.Evento);
                    r.swSesteGiornate = x.Variante.TipoOrarioSettimanale == "5";
                    r.PeriodoRetribuzioneDa = iniziomese;
                    r.PeriodoRetribuzioneA = finemese;

                    // The pay type of the sickness follows the qualification: workers (O) by the
                    // hour, or by the month (M) when so paid; every other qualification as
                    // employees (I). Its divisors are those of the pay-slip calculation.
                    string tiporetribuzione = x.TipoMalattia == "O" ? (x.Variante.TipoRetribuzione == "M" ? "M" : "O") : "I";
                    int? divquota = tiporetribuzione == "M" ? 26 : tiporetribuzione == "I" ? 30 : null;
                    int divrateo = tiporetribuzione == "I" ? 30 : 25;
                    if (x.TipoMalattia == "O")
                    {
                        r.LordaOperai = x.Evento.ImponibileIndennita;
                        r.DivisoreQuotaOperai = divquota;
                        r.DivisoreRateoOperai = divrateo;
                        r.RateoMensileLordoOperai = x.Evento.RateiIndennita;
                    }
                    else
                    {
                        r.LordaImpiegati = x.Evento.ImponibileIndennita;
                        r.DivisoreQuotaImpiegati = divquota;
                        r.DivisoreRateoImpiegati = divrateo;
                        r.RateoMensileLordoImpiegati = x.Evento.RateiIndennita;
                    }
                    GiorniMesePrecedente(db, r, x.Rapporto.Id, x.Evento.DataInizio, x.Edilizia && x.TipoMalattia == "O");

                    foreach (var c in evento.Select(z => z.Calcolo).Where(c => c.DataInizio <= finemese && c.DataInizio.HasValue))
                    {
                        int indennizzati = 0, nonindennizzati = 0;
                        // Workers leave out holidays and Sundays; the others only holidays on a
                        // Sunday, and the maternity qualification (M) counts only maternity.
                        if (x.TipoMalattia != "M" || x.Evento.SottoTipo == "M")
                            for (DateTime giorno = c.DataInizio.Value; giorno <= (c.DataFine ?? finemese); giorno = giorno.AddDays(1))
                            {
                                bool festivo = LibreriaPaghe.Varie.GiornoFestivo(giorno, x.Patrono);
                                bool domenica = giorno.DayOfWeek == DayOfWeek.Sunday;
                                if (x.TipoMalattia == "O" ? festivo || domenica : festivo && domenica) nonindennizzati++;
                                else indennizzati++;
                            }
                        Fascia(r, c, indennizzati, nonindennizzati);
                    }

                    // Sector PE with the additional sickness contributions pays 80 percent bands.
                    bool ottanta = x.Settore == "PE" && x.Aggiuntivi == true;
                    r.Perc1 = ottanta ? "all' 80%" : "al 50%";
                    r.Perc2 = ottanta ? "al 2/5 80%" : "al 2/5 50%";
                    r.Perc3 = ottanta ? "all' 80%" : "al 66.66%";
                    r.Perc4 = ottanta ? "al 2/5 80%" : "al 2/5 66.66%";
                    r.Perc5 = "all' 80%";
                    r.Perc6 = "al 30%";
                    lista.Add(r);
                }
            }
            return lista;
        }

        /// <summary>
        /// One row per sickness event of the company's employees open in the month, with its days
        /// in the month and the amounts paid on the month's pay slips; empty without a company.
        /// </summary>
        public ObservableCollection<Model.StampaMalattie> GetMalattieAlMese(Aziende azienda, int anno, int mese)
        {
            var lista = new ObservableCollection<Model.StampaMalattie>();
            if (azienda == null) return lista;
            int mesecompetenza = anno * 100 + mese;
            InfoGlobali.DateMese(mese, anno, out DateTime iniziomese, out DateTime finemese);
            using (var db = new LibreriaDBContext())
            {
                var eventi = db.cedolinieventi
                    .Where(e => e.Tipo == "M" && e.rapportilavoro.IdAzienda == azienda.Id && e.DataInizio <= finemese && (e.DataFine == null || e.DataFine >= iniziomese))
                    .Select(e => new
                    {
                        Evento = e,
                        Rapporto = e.rapportilavoro,
                        Anagrafica = e.rapportilavoro.anagrafica,
                        Calcoli = e.cedolinieventicalcoli.Where(c => c.cedolini.cedolinitipi.MeseCompetenza == mesecompetenza).ToList()
                    }).AsNoTracking().ToList();
                foreach (var x in eventi.OrderBy(z => z.Anagrafica.RagionprineVane).ThenBy(z => z.Evento.DataInizio))
                {
                    Model.StampaMalattie r = NuovaRiga(azienda, anno, mese, x.Rapporto, x.Anagrafica, x.Evento);
                    DateTime fine = x.Evento.DataFine.HasValue && x.Evento.DataFine < finemese ? x.Evento.DataFine.Value : finemese;
                    r.Giorni = (fine - r.PeriodoDa).Days + 1;
                    foreach (var c in x.Calcoli) Fascia(r, c, null, null);
                    lista.Add(r);
                }
            }
            return lista;
        }

        /// <summary>
        /// The employee, company and period of an event: the period starts at the later of the
        /// event's start and the first day of the month.
        /// </summary>
        private static Model.StampaMalattie NuovaRiga(Aziende azienda, int anno, int mese, Libreria.Model.rapportilavoro rapporto, Libreria.Model.anagrafica anagrafica, Libreria.Model.cedolinieventi evento)
        {
            var r = new Model.StampaMalattie();
            r.IdRapporto = rapporto.Id;
            r.Matricola = rapporto.ProgressivoAssunzione;
            r.Dipendente = anagrafica.RagionprineVane;
            r.DataNascita = anagrafica.DataNascita;
            r.Ditta = azienda.RagionprineVane;
            r.MeseDi = InfoGlobali.DescrizioneMese(mese, anno);
            r.Indirizzo = ((anagrafica.TipologiaIndirizzoLegale.HasValue ? GestoreTabelle.GetDescrizione(anagrafica.TipologiaIndirizzoLegale.Value) + " " : string.Empty) + anagrafica.IndirizzoLegale + " " + anagrafica.NumeroCivicoLegale).Trim();
            DateTime iniziomese = new DateTime(anno, mese, 1);
            r.InizioMalattia = evento.DataInizio;
            r.PeriodoDa = evento.DataInizio > iniziomese ? evento.DataInizio : iniziomese;
            r.PeriodoA = evento.DataFine;
            return r;
        }

        /// <summary>
        /// Writes a calculation row with indemnity code 1 to 7 into its band of the sheet (code 7
        /// into band 1); rows with other codes are not printed.
        /// </summary>
        private static void Fascia(Model.StampaMalattie r, Libreria.Model.cedolinieventicalcoli c, int? indennizzati, int? nonindennizzati)
        {
            if (!(c.CodiceIndennita > 0 && c.CodiceIndennita < 8)) return;
            string n = (c.CodiceIndennita == 7 ? 1 : c.CodiceIndennita.Value).ToString("0");
            Type t = r.GetType();
            if (indennizzati.HasValue) t.GetProperty("Indennizate" + n).SetValue(r, indennizzati);
            if (nonindennizzati.HasValue) t.GetProperty("NonIndennizate" + n).SetValue(r, nonindennizzati);
            t.GetProperty("PeriodoDal" + n).SetValue(r, c.DataInizio);
            t.GetProperty("PeriodoAl" + n).SetValue(r, c.DataFine);
            t.GetProperty("Importo" + n).SetValue(r, c.ImportoIndennita);
        }

        /// <summary>
        /// The days of the month before the sickness: worked days from its pay slips; holidays (7),
        /// leave (4), permits (5) and other days (9) from the attendance, counting each day with
        /// worked hours once, in that order. Construction workers get no leave or permit days.
        /// </summary>
        private static void GiorniMesePrecedente(LibreriaDBContext db, Model.StampaMalattie r, int idrapporto, DateTime iniziomalattia, bool edile)
        {
            DateTime inizio = new DateTime(iniziomalattia.Year, iniziomalattia.Month, 1).AddMonths(-1);
            DateTime fine = inizio.AddMonths(1);
            int mesecompetenza = inizio.Year * 100 + inizio.Month;
            r.Lavorate = (int)(db.cedolini.Where(c => c.rapportilavorovarianti.IdRapportoLavoro == idrapporto && c.cedolinitipi.MeseCompetenza == mesecompetenza).Sum(c => c.GiorniLavorati) ?? 0);
            var presenze = db.presenze
                .Where(p => p.IdRapportiLavoro == idrapporto && p.Data >= inizio && p.Data < fine && (p.IdCodicePresenza == null || (p.presenzecodici.Tipo >= 1 && p.presenzecodici.Tipo <= 9)))
                .Select(p => new { p.Data, p.Valore, Tipo = p.IdCodicePresenza == null ? (byte?)null : p.presenzecodici.Tipo }).ToList();
            int feste = 0, ferie = 0, permessi = 0, altre = 0;
            foreach (var giorno in presenze.GroupBy(p => p.Data.Date))
            {
                if (giorno.Where(p => p.Tipo == null).Sum(p => p.Valore) == 0) continue;
                var tipi = giorno.Select(p => p.Tipo).ToList();
                if (tipi.Contains(7)) feste++;
                else if (tipi.Contains(4)) ferie++;
                else if (tipi.Contains(5)) permessi++;
                else if (tipi.Contains(9)) altre++;
            }
            r.FesteGodute = feste;
            r.FerieGodute = edile ? null : ferie;
            r.Permessi = edile ? null : permessi;
            r.AltreGiornate = altre;
        }
    }
}
