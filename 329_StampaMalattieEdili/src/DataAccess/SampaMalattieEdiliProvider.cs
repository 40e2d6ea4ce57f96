using GestioneAnagrafica.Model;
using Libreria;
using Libreria.DataContext;
using Libreria.GestioneTabelle;
using Microsoft.EntityFrameworkCore;
using System;
using System.Collections.ObjectModel;
using System.Linq;

namespace StampaMalattieEdili.DataAccess
{
    /// <summary>
    /// Reads the construction workers' sickness and injury events (cedolinieventi of type M or I)
    /// whose construction-fund rows (cedolinieventiedilizia) stand on the company's pay slips of a
    /// month, and fills the fund's claim form as the pay-slip calculation fills it.
    /// </summary>
    public class SampaMalattieEdiliProvider
    {
        /// <summary>
        /// One form per event, sorted by worker; empty without a company.
        /// </summary>
        public ObservableCollection<Model.StampaMalattieEdili> GetMalattie(Aziende? azienda, int anno, int mese)
        {
            var lista = new ObservableCollection<Model.StampaMalattieEdili>();
            if (azienda == null) return lista;
            int mesecompetenza = anno * 100 + mese;
            InfoGlobali.DateMese(mese, anno, out DateTime iniziomese, out DateTime finemese);
            using (var db = new LibreriaDBContext())
            {
                var ditta = db.aziende.Where(a => a.Id == azienda.Id).Select(a => a.anagrafica).AsNoTracking().FirstOrDefault();
                var righe = db.cedolinieventiedilizia
                    .Where(c => (c.cedolinieventi.Tipo == "M" || c.cedolinieventi.Tipo == "I") && c.cedolini.cedolinitipi.MeseCompetenza == mesecompetenza && c.cedolini.rapportilavorovarianti.rapportilavoro.IdAzienda == azienda.Id)
                    .Select(c => new
                    {
                        Edilizia = c,
                        Evento = c.cedolinieventi,
                        c.cedolini.rapportilavorovarianti.CodiceEnte,
                        Rapporto = c.cedolini.rapportilavorovarianti.rapportilavoro,
                        Anagrafica = c.cedolini.rapportilavorovarianti.rapportilavoro.anagrafica
                    }).AsNoTracking().ToList();
                foreach (var x in righe.GroupBy(z => z.Evento.Id).Select(g => g.First()).OrderBy(z => z.Anagrafica.RagionprineVane))
                {
                    var r = new Model.StampaMalattieEdili();
                    r.Ditta = azienda.RagionprineVane;
                    if (ditta != null) r.Indirizzo = Indirizzo(ditta);
                    r.Intestazione = "DENUNCIA MALATTIA MESE DI " + InfoGlobali.DescrizioneMese(mese, anno).ToUpper();
                    r.IntestazioneModello = "PROSPETTO DI LIQUIDAZIONE ";
                    if (x.Evento.Tipo == "M")
                    {
                        // The fund's minimum waiting days are not in the model: the form shows 14.
                        r.IntestazioneModello += "MALATTIA";
                        r.Periodo1 = "dal 1° al 3° giorno (sup. 6 gg.)";
                        r.Periodo2 = "dal 1° al 3° giorno (sup. 14)";
                        r.Periodo3 = "dal 4° al 20° giorno";
                        r.Periodo4 = "dal 21° al 180° giorno";
                        r.Periodo5 = "dal 181° al 270° giorno";
                    }
                    else
                    {
                        r.IntestazioneModello += "INFORTUNIO";
                        r.Periodo1 = "dal 1° al 3° giorno";
                        r.Periodo2 = "dal 4° al 90° giorno";
                        r.Periodo3 = "dal 91° giorno in poi";
                        r.Periodo4 = string.Empty;
                        r.Periodo5 = string.Empty;
                    }
                    r.Lavoratore = x.Anagrafica.RagionprineVane;
                    if (x.Anagrafica.DataNascita.HasValue) r.DataNascita = x.Anagrafica.DataNascita.Value;
                    r.CodiceCassa = x.CodiceEnte;
                    r.IndirizzoLavoratore = Indirizzo(x.Anagrafica);
                    r.DataAssunzione = x.Rapporto.DataAssunzione;
                    r.DataLicenziamento = x.Rapporto.DataLicenziamento;
                    r.MalattiaDal = x.Evento.DataInizio;
                    r.MalattiaAl = x.Evento.DataFine;
                    OreTrimestre(db, r, x.Rapporto.IdAzienda, x.Rapporto.IdAnagrafica, x.Evento.DataInizio);
                    r.Importo1 = x.Edilizia.ImportoCoefficiente1;
                    r.Importo2 = x.Edilizia.ImportoCoefficiente2;
                    r.Importo3 = x.Edilizia.ImportoCoefficiente3;
                    r.Importo4 = x.Edilizia.ImportoCoefficiente4;
                    r.Importo5 = x.Edilizia.ImportoCoefficiente5;
                    // An open event counts up to the end of the month; the start day is not counted.
                    r.GiorniComplessivi = ((r.MalattiaAl ?? finemese) - r.MalattiaDal).Days;
                    lista.Add(r);
                }
            }
            return lista;
        }

        private static string Indirizzo(Libreria.Model.anagrafica a)
        {
            return ((a.TipologiaIndirizzoLegale.HasValue ? GestoreTabelle.GetDescrizione(a.TipologiaIndirizzoLegale.Value) + " " : string.Empty) + a.IndirizzoLegale + " " + a.NumeroCivicoLegale).Trim();
        }

        /// <summary>
        /// The hours of the three months before the event (1 the earliest, 3 the last), from the
        /// worker's ordinary pay slips in the company under an activity with a construction fund:
        /// worked hours, holidays and permits, wage-subsidy hours and the absence of sickness and
        /// injury events; each pay slip's hours are cut to whole hours.
        /// </summary>
        private static void OreTrimestre(LibreriaDBContext db, Model.StampaMalattieEdili r, short idazienda, int idanagrafica, DateTime iniziomalattia)
        {
            DateTime primo = new DateTime(iniziomalattia.Year, iniziomalattia.Month, 1).AddMonths(-3);
            int meseinizio = primo.Year * 100 + primo.Month;
            int mesefine = primo.AddMonths(2).Year * 100 + primo.AddMonths(2).Month;
            var cedolini = db.cedolini
                .Where(c => c.rapportilavorovarianti.rapportilavoro.IdAzienda == idazienda && c.rapportilavorovarianti.rapportilavoro.IdAnagrafica == idanagrafica
                    && c.rapportilavorovarianti.aziendeattivita.aziendeattivitaenti.Any(e => e.aziendeenti.IdCasseEdili != null)
                    && c.cedolinitipi.MeseCompetenza >= meseinizio && c.cedolinitipi.MeseCompetenza <= mesefine && c.cedolinitipi.Tipo == "O")
                .Select(c => new
                {
                    c.cedolinitipi.MeseCompetenza,
                    c.OreLavorate, c.FerieMese, c.PermessiMese, c.OreCig,
                    Eventi = c.cedolinieventicalcoli.Where(e => e.cedolinieventi.Tipo == "M" || e.cedolinieventi.Tipo == "I").Select(e => e.AssenzaLavoro).ToList()
                }).AsNoTracking().ToList();
            foreach (var c in cedolini)
            {
                string n = c.MeseCompetenza == meseinizio ? "1" : c.MeseCompetenza == mesefine ? "3" : "2";
                Somma(r, "OreLavorate" + n, c.OreLavorate);
                Somma(r, "OrePermessiFerie" + n, c.FerieMese);
                Somma(r, "OrePermessiFerie" + n, c.PermessiMese);
                Somma(r, "OreCig" + n, c.OreCig);
                foreach (decimal? assenza in c.Eventi) Somma(r, "OreEventi" + n, assenza);
            }
        }

        private static void Somma(Model.StampaMalattieEdili r, string campo, decimal? valore)
        {
            if (valore == null) return;
            var p = r.GetType().GetProperty(campo);
            p.SetValue(r, ((int?)p.GetValue(r)).ToInt() + (int)valore);
        }
    }
}
