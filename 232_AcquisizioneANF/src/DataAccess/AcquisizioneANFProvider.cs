/*
 * Reads allowance files as XML, turns them into month ranges per applicant and stores those ranges
 * on work relationships in the database; it can also list stored ranges that overlap. The view
 * model passes a deserialized single-company file to SaveDatiAnf, or a file path to
 * SaveDatiAnfMultiplaXml. Both make each ANF row a one-month Valoremese, merge runs of equal
 * months with UnisciMesi, and hand the ranges and the company's matricola to SalvaPeriodi, which
 * writes them with one SaveChanges per company. Missing companies, applicants or invalid roots
 * come back as report text, and ControlloDuplicati reports the pairs found by Sovrapposti.
 */
using System.Linq.Expressions;
using System.IO;
using System.Text;
using System.Xml.Serialization;
using AcquisizioneANF.Model;
using Libreria.DataContext;
using Microsoft.EntityFrameworkCore;

namespace AcquisizioneANF.DataAccess
{
    public class AcquisizioneANFProvider
    {

        #region Helper

        /// <summary>
        /// Steps a yyyymm month back by one, wrapping the year: 202401 splits into 2024 and 1, the
        /// month drops to 0 and becomes 12 of 2023, giving 202312.
        /// </summary>
        private int meseprecedente(int mese)
        {
            int anno = mese / 100;
            int meseresto = mese % 100;
            meseresto--;
            if (meseresto == 0)
            {
                meseresto = 12;
                anno--;
            }
            return (anno * 100) + meseresto;
        }
        /// <summary>
        /// Steps a yyyymm month forward by one: 202312 reaches month 13, which wraps to 1 of 2024,
        /// giving 202401.
        /// </summary>
        private int mesesuccessivo(int mese)
        {
            int anno = mese / 100;
            int meseresto = mese % 100;
            meseresto++;
            if (meseresto > 12)
            {
                meseresto = 1;
                anno++;
            }
            return (anno * 100) + meseresto;
        }
        #endregion

        public AcquisizioneANFProvider()
        {           
        }

        /// <summary>
        /// Months of one applicant with the same amounts, one after the other, become one range;
        /// months come as Dalmese = Almese (yyyymm).
        /// </summary>
        public List<Valoremese> UnisciMesi(IEnumerable<Valoremese> mesi)
        {
            var periodi = new List<Valoremese>();
            // Sorting by applicant and then by start month puts mergeable months next to each
            // other, so only the last range built needs checking.
            foreach (var m in mesi.OrderBy(x => x.CodiceFiscale).ThenBy(x => x.Dalmese))
            {
                var ultimo = periodi.LastOrDefault();
                // A month joins the last range only for the same applicant, the very next month
                // and both amounts equal: 202301 and 202302 at equal amounts become 202301-202302,
                // while 202304 starts a new range; a repeated month also starts a new one.
                if (ultimo != null && ultimo.CodiceFiscale == m.CodiceFiscale && mesesuccessivo(ultimo.Almese) == m.Dalmese
                    && ultimo.Importo == m.Importo && ultimo.ImportoDL79 == m.ImportoDL79)
                    ultimo.Almese = m.Almese;
                else
                    periodi.Add(new Valoremese { CodiceFiscale = m.CodiceFiscale, Dalmese = m.Dalmese, Almese = m.Almese, Importo = m.Importo, ImportoDL79 = m.ImportoDL79 });
            }
            return periodi;
        }

        public List<Valoremese> Periodi(ConsultazioneANF consultazione)
        {
            // A missing EsitoRicerca gives an empty list; each row starts as a one-month range
            // with both ends Anno*100+Mese, so 2023 and 5 give 202305.
            return UnisciMesi((consultazione.EsitoRicerca ?? []).Select(a => new Valoremese
            {
                CodiceFiscale = a.CFRichiedente,
                Dalmese = a.Anno * 100 + a.Mese,
                Almese = a.Anno * 100 + a.Mese,
                Importo = a.ImpMese,
                ImportoDL79 = a.ImpMeseMaggArt5DL79
            }));
        }

        public List<Valoremese> Periodi(ConsultazioneANFMultiplaAzienda azienda)
        {
            // Rows of the multi-company file have no DL79 amount, so ImportoDL79 stays 0 in every
            // range.
            return UnisciMesi((azienda.ANF ?? []).Select(a => new Valoremese
            {
                CodiceFiscale = a.CFRichiedente,
                Dalmese = a.Anno * 100 + a.Mese,
                Almese = a.Anno * 100 + a.Mese,
                Importo = a.ImpMese
            }));
        }

        /// <summary>
        /// Saves the allowances of one company's file; one report line per file.
        /// </summary>
        public string SaveDatiAnf(ConsultazioneANF consultazione)
        {
            return SalvaPeriodi(consultazione.CriteriRicerca?.MatricolaAzienda, Periodi(consultazione));
        }

        /// <summary>
        /// Reads the multi-company file and saves each company's allowances.
        /// </summary>
        public string SaveDatiAnfMultiplaXml(string file)
        {
            XmlSerializer serializer = new(typeof(ConsultazioneANFMultipla));
            ConsultazioneANFMultipla? multipla;
            using (StreamReader reader = new(file))
                multipla = serializer.Deserialize(reader) as ConsultazioneANFMultipla;
            // A root that does not deserialize as ConsultazioneANFMultipla returns one error line
            // and nothing is saved.
            if (multipla == null)
                return "ERRORE : " + file + " non è un file valido.";
            var resoconto = new StringBuilder();
            foreach (var azienda in multipla.EsitoRicerca ?? [])
                resoconto.AppendLine(SalvaPeriodi(azienda.Matricola, Periodi(azienda)));
            // Each company adds its own report lines; TrimEnd drops the final line break.
            return resoconto.ToString().TrimEnd();
        }

        /// <summary>
        /// Each range goes to the applicant's latest work relationship in the company of the
        /// position (matricola). A range already saved is skipped; an earlier range still open
        /// when the new one starts is closed the month before.
        /// </summary>
        private string SalvaPeriodi(string? matricola, List<Valoremese> periodi)
        {
            var resoconto = new StringBuilder();
            using (var db = new LibreriaDBContext())
            {
                // An unknown matricola ends the call before any period is handled, with nothing
                // saved.
                var ente = db.aziendeenti.FirstOrDefault(e => e.Matricola == matricola);
                if (ente == null)
                    return "ERRORE : matricola " + matricola + " non trovata.";
                int inseriti = 0;
                foreach (var p in periodi)
                {
                    // If the applicant has several relationships in the company, the one with the
                    // latest DataAssunzione gets the range; an applicant with none gets an error
                    // line and the loop moves to the next period.
                    var rapporto = db.rapportilavoro.Include(r => r.anagrafica)
                        .Where(r => r.IdAzienda == ente.IdAziende && r.anagrafica.CodiceFiscale == p.CodiceFiscale)
                        .OrderByDescending(r => r.DataAssunzione).FirstOrDefault();
                    if (rapporto == null)
                    {
                        resoconto.AppendLine("ERRORE : " + p.CodiceFiscale + " non è dipendente della matricola " + matricola + ".");
                        continue;
                    }
                    // Loads the stored rows of that relationship and position sharing at least one
                    // month with the new range: start not after the new end and end not before the
                    // new start.
                    var esistenti = db.rapportilavoroanf.Where(a => a.IdRapportoLavoro == rapporto.Id && a.IdAziendaEnte == ente.Id
                        && a.MeseInizio <= p.Almese && a.MeseFine >= p.Dalmese).ToList();
                    // An identical range with equal amounts, a missing stored DL79 amount counting
                    // as 0, means it was already acquired, so nothing is added or changed.
                    if (esistenti.Any(a => a.MeseInizio == p.Dalmese && a.MeseFine == p.Almese && a.Importo == p.Importo && (a.ImportoDL79 ?? 0) == p.ImportoDL79))
                        continue;
                    // Only rows starting before the new range are cut short: a stored
                    // 202301-202312 meeting a new 202306-202308 becomes 202301-202305; rows
                    // starting at or after the new start keep their months.
                    foreach (var a in esistenti.Where(a => a.MeseInizio < p.Dalmese))
                        a.MeseFine = meseprecedente(p.Dalmese);
                    db.rapportilavoroanf.Add(new Libreria.Model.rapportilavoroanf
                    {
                        IdRapportoLavoro = rapporto.Id,
                        IdAziendaEnte = ente.Id,
                        IdAnagrafica = rapporto.IdAnagrafica,
                        MeseInizio = p.Dalmese,
                        MeseFine = p.Almese,
                        Importo = p.Importo,
                        ImportoDL79 = p.ImportoDL79
                    });
                    inseriti++;
                }
                // One SaveChanges writes the cuts and additions of every period together; the
                // queries above read the database, so rows added earlier in this loop are not seen
                // by later periods of the same call.
                db.SaveChanges();
                // inseriti counts only added ranges, not skipped periods or error lines.
                resoconto.Append("Matricola " + matricola + " : " + inseriti + " periodi acquisiti.");
            }
            return resoconto.ToString();
        }

        /// <summary>
        /// Lists the work relationships whose allowance ranges on one position overlap.
        /// </summary>
        public string ControlloDuplicati()
        {
            using (var db = new LibreriaDBContext())
            {
                // Rows are only read for the report, so they are not tracked.
                var righe = db.rapportilavoroanf.Include(a => a.anagrafica).AsNoTracking().ToList();
                var resoconto = new StringBuilder();
                foreach (var (a, b) in Sovrapposti(righe))
                    resoconto.AppendLine(a.anagrafica?.RagionprineVane + " (" + a.anagrafica?.CodiceFiscale + ") : " + a.MeseInizio + "-" + a.MeseFine + " e " + b.MeseInizio + "-" + b.MeseFine);
                // An empty report becomes a single message saying no duplicate period was found.
                return resoconto.Length == 0 ? "Nessun periodo duplicato." : resoconto.ToString();
            }
        }

        /// <summary>
        /// Returns each pair of rows in the same relationship and position whose months overlap,
        /// once, with the earlier-sorted row first.
        /// </summary>
        public static List<(Libreria.Model.rapportilavoroanf, Libreria.Model.rapportilavoroanf)> Sovrapposti(IEnumerable<Libreria.Model.rapportilavoroanf> righe)
        {
            var coppie = new List<(Libreria.Model.rapportilavoroanf, Libreria.Model.rapportilavoroanf)>();
            foreach (var g in righe.GroupBy(a => (a.IdRapportoLavoro, a.IdAziendaEnte)))
            {
                // Sorting by start lets the inner loop stop at the first row starting after row i
                // ends, since every later row starts later still.
                var lista = g.OrderBy(a => a.MeseInizio).ThenBy(a => a.MeseFine).ToList();
                // With 202301-202306, 202304-202312 and 202307-202309, row 0 pairs with row 1 and
                // stops at row 2 because 202307 > 202306; row 1 then pairs with row 2, giving two
                // pairs.
                for (int i = 0; i < lista.Count; i++)
                    for (int j = i + 1; j < lista.Count && lista[j].MeseInizio <= lista[i].MeseFine; j++)
                        coppie.Add((lista[i], lista[j]));
            }
            return coppie;
        }
    }
}
