/*
 * Loads the companies and their activities for selection, and builds the severance (TFR)
 * statements to print for a company and a month. CaricaProspettiTFR works in two stages. It first
 * queries the ids of the matching pay slips, with the database context open only for that query.
 * It then loads each slip through CalcoloCedoliniProvider and turns every slip that has TFR data
 * into a statement. All statements carry the company name, which is read once at the start.
 */
using Libreria.Model;
using Libreria.DataContext;
using System.Collections.ObjectModel;
using ProspettiTFR.Model;
using Libreria;
using System.Linq;
using Microsoft.EntityFrameworkCore;
using CalcoloCedolini.DataAccess;
using CalcoloCedolini.Model;
using Aziendeattivita = ProspettiTFR.Model.Aziendeattivita;
using Dipendenti = CalcoloCedolini.Model.Dipendenti;
using CalcoloCedolini.VVModel;

namespace ProspettiTFR.DataAccess
{
    public class ProspettiTFRProvider
    {

        /// <summary>
        /// Each company row is read together with its registry's fiscal code, VAT number and name,
        /// then handed to GestioneDB.CopiaProprieta into a fresh Aziende before being added to the
        /// result.
        /// </summary>
        ObservableCollection<Aziende> CaricaAziende()
        {
            var result = new ObservableCollection<Aziende>();
            using (var ctx = new LibreriaDBContext())
            {
                var listaaziende = ctx.aziende.Include("anagrafica").Select(c=> new Aziende {  Id = c.Id, Codice = c.Codice, CodiceFiscale=c.anagrafica.CodiceFiscale, PartitaIva= c.anagrafica.PartitaIva, RagionprineVane = c.anagrafica.RagionprineVane});
                // The query is deferred, so it must be enumerated inside the using block, while
                // the context is still alive.
                foreach (var item in listaaziende)
                {
                    var nitem = new Aziende();
                    GestioneDB.CopiaProprieta(item, nitem);
                    result.Add(nitem);
                }
            }
            return result;
        }
        ObservableCollection<Aziendeattivita> CaricaAttivita(int idazienda)
        {
            var result = new ObservableCollection<Aziendeattivita>();
            using (var ctx = new LibreriaDBContext())
            {
                // Only Id, Codice and Descrizione are read, for the activities of the given
                // company; an unknown id yields an empty collection.
                var attivita = ctx.aziendeattivita.Where(c=>c.IdAziende==idazienda).Select(c=> new Aziendeattivita { Id = c.Id, Codice = c.Codice, Descrizione = c.Descrizione });
                foreach (var item in attivita)
                    result.Add(item);
            }
            return result;
        }
        public ObservableCollection<Aziende> GetAziende()
        {
            return CaricaAziende();
        }
        public ObservableCollection<Aziendeattivita> GetAttivita(int idazienda)
        {
            return CaricaAttivita(idazienda);
        }

        /// <summary>
        /// The severance statements of the period (yyyymm) of a company, of one activity or of all
        /// (idattivita 0): "L" the slips of employees dismissed in that month, any other code the
        /// slips that pay an advance.
        /// </summary>
        public ObservableCollection<Prospettitfr> CaricaProspettiTFR(int idazienda, int idattivita, int meseanno, string tipo)
        {
            var result = new ObservableCollection<Prospettitfr>();
            // The period arrives as yyyymm, so 202403 splits into anno 2024 and mese 3.
            int anno = meseanno / 100, mese = meseanno % 100;
            List<int> idcedolini;
            string ragionesociale;
            using (var ctx = new LibreriaDBContext())
            {
                // If no company has this id, FirstOrDefault leaves ragionesociale null. The same
                // value is used for every statement produced below.
                ragionesociale = ctx.aziende.Where(c => c.Id == idazienda).Select(c => c.anagrafica.RagionprineVane).FirstOrDefault();
                // An idattivita of 0 turns off the activity filter, so every activity of the
                // company is included.
                var righe = ctx.cedolinitfr.Where(c => c.cedolini.cedolinitipi.MeseCompetenza == meseanno
                    && c.cedolini.rapportilavorovarianti.aziendeattivita.IdAziende == idazienda
                    && (idattivita == 0 || c.cedolini.rapportilavorovarianti.IdAziendeAttivita == idattivita));
                // For "L", only slips of employees whose dismissal date falls in the same year and
                // month are kept. Any other code keeps rows with a non-null, non-zero
                // Anticipazioni.
                if (tipo == "L")
                    righe = righe.Where(c => c.cedolini.rapportilavorovarianti.rapportilavoro.DataLicenziamento.Value.Year == anno
                        && c.cedolini.rapportilavorovarianti.rapportilavoro.DataLicenziamento.Value.Month == mese);
                else
                    righe = righe.Where(c => c.Anticipazioni != null && c.Anticipazioni != 0);
                // Rows are sorted by the employee's ProgressivoAssunzione, and each slip id is
                // taken once. Several TFR rows of one slip therefore produce a single statement.
                idcedolini = righe.OrderBy(c => c.cedolini.rapportilavorovarianti.rapportilavoro.ProgressivoAssunzione)
                    .Select(c => c.IdCedolini.Value).Distinct().ToList();
            }
            var cedoliniprovider = new CalcoloCedoliniProvider();
            foreach (var idcedolino in idcedolini)
            {
                // The employee is reset to null on each pass, so nothing carries over from the
                // previous slip. It is passed by ref so the loading call can set it.
                Dipendenti dipendente = null;
                var cedolino = cedoliniprovider.CaricaAnteprimaCedolino(idcedolino, ref dipendente);
                // Slips whose preview has no DatiTfr are skipped without notice, so the result can
                // hold fewer items than idcedolini, or none.
                if (cedolino.DatiTfr != null)
                    result.Add(CalcoloCedoliniVVM.CreaProspettoTFR(ragionesociale, dipendente, cedolino));
            }
            return result;
        }
    }
}
