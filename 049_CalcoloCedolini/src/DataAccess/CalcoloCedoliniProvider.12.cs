using Libreria.DataContext;
using Libreria.Model;
using System;
using System.Collections.ObjectModel;
using System.Linq;
using Microsoft.EntityFrameworkCore;
using CalcoloCedolini.Model;
using GestioneAnagrafica.Model;
using GestioneAnagrafica.DataAccess;
using Libreria;
using System.Windows;
using LibreriaPaghe;

namespace CalcoloCedolini.DataAccess
{
    /// <summary>
    /// Classe che gestisce gli eventi da salvare sui cedolini
    /// </summary>
    public partial class CalcoloCedoliniProvider
    {
        public void CaricaGiornixMalattiaMesePrecedente(int idrapportolavoro, int mesecompetenza, Cedolinieventi eventocorrente)
        {
            // The competence month is encoded as yyyymm, for example 202403 gives year 2024 and
            // month 3.
            int anno = mesecompetenza / 100;
            int mese = mesecompetenza % 100;
            DateTime datainiziomesemalattia = new DateTime(anno, mese, 1);
            // Last day of the month: 1 March plus one month minus one day gives 31 March.
            DateTime datafinemesemalattia = datainiziomesemalattia.AddMonths(1).AddDays(-1);
            decimal? giornilavoroprecedente = 0;
            decimal? giorniferieprecedente = 0;
            decimal? permessiprecedente = 0;
            decimal? festivitaprecedente = 0;
            decimal? altrigiorniprecedente = 0;
            decimal giorno = 1;
            using (LibreriaDBContext context = new())
            {
                // Worked days are summed over every payslip of the employment relationship for the
                // month, across all contract versions; Sum over nullable decimals skips nulls and
                // gives 0 when no payslip exists.
                giornilavoroprecedente = context.cedolini.Where(Tced => Tced.rapportilavorovarianti.IdRapportoLavoro == idrapportolavoro && Tced.cedolinitipi.MeseCompetenza == mesecompetenza).Select(z => new { GiorniLavorati = z.GiorniLavorati }).ToList().Sum(z => z.GiorniLavorati);

                // Loads the whole month's attendance once, keeping only plain hours (no code) and
                // codes whose type is from 1 to 9; the loop below then filters in memory, one day
                // at a time.
                var Tpre = context.presenze.Where(Tpre => Tpre.IdRapportiLavoro == idrapportolavoro && Tpre.Data.Year == anno && Tpre.Data.Month == mese && (Tpre.IdCodicePresenza == null || ( Tpre.presenzecodici.Tipo >= 1 && Tpre.presenzecodici.Tipo <= 9))).Select(x => new { Presenze = x, PresenzeCodici = x.presenzecodici }).ToList();
                for (DateTime giornomese = datainiziomesemalattia; giornomese <= datafinemesemalattia; giornomese = giornomese.AddDays(1))
                {
                    var giornopresenze = Tpre.Where(x => x.Presenze.Data == giornomese);
                    if (giornopresenze == null || giornopresenze.Count() == 0)
                        continue;
                    // A day counts only if it has plain hours without a code; a day with coded
                    // entries alone, such as holiday or leave with no worked hours, is skipped.
                    decimal? ore = giornopresenze.Where(x=> x.Presenze.IdCodicePresenza == null).Sum(z => z.Presenze.Valore);
                    if (ore.IsNullOrZero())
                        continue;
                    // The checks are exclusive and ordered: a day with several coded entries is
                    // counted once, under type 7 first, then 4, then 5, then 9.
                    if (giornopresenze!.Where( x => x.PresenzeCodici != null && x.PresenzeCodici.Tipo == 7).Count() != 0)
                        festivitaprecedente = festivitaprecedente.AggiungiValore(giorno);
                    else
                        if (giornopresenze!.Where(x => x.PresenzeCodici != null && x.PresenzeCodici.Tipo == 4).Count() != 0)
                        giorniferieprecedente = giorniferieprecedente.AggiungiValore(giorno);
                    else
                        if (giornopresenze!.Where(x => x.PresenzeCodici != null && x.PresenzeCodici.Tipo == 5).Count() != 0)
                        permessiprecedente = permessiprecedente.AggiungiValore(giorno);
                    else
                        if (giornopresenze!.Where(x => x.PresenzeCodici != null && x.PresenzeCodici.Tipo == 9).Count() != 0)
                        altrigiorniprecedente = altrigiorniprecedente.AggiungiValore(giorno);
                }
            }
            // The casts to int drop any fractional part, so 12.5 worked days become 12.
            eventocorrente.GiorniLavoratiIndennita = giornilavoroprecedente != null ? (int)giornilavoroprecedente : null;
            eventocorrente.FestivitaIndennita = festivitaprecedente != null ? (int)festivitaprecedente : null;
            eventocorrente.GiorniFerieIndennita = giorniferieprecedente != null ? (int)giorniferieprecedente : null;
            eventocorrente.GiorniPermessiIndennita = permessiprecedente != null ? (int)permessiprecedente : null;
            eventocorrente.AltriGiorniIndennita = altrigiorniprecedente != null ? (int)altrigiorniprecedente : null;
        }
        /// <summary>
        /// Returns true when no payslip exists yet for this payslip type, false as soon as one is
        /// found.
        /// </summary>
        public bool VerificaPresenzaCedolini(int idcedolinitipi)
        {
            bool esito = true;
            using (LibreriaDBContext context = new())
            {

                Libreria.Model.cedolini? cedolino = context.cedolini.Where(Tced => Tced.IdCedoliniTipi == idcedolinitipi).FirstOrDefault();
                if (cedolino != null)
                    esito = false;
            }
            return esito;
        }
        /// <summary>
        /// Returns true when at least one accounting statement exists for the company in that year
        /// and month, through any of bridator activities.
        /// </summary>
        public bool VerificaPresenzaProspettiContabili(int idazienda, int anno, int mese)
        {
            bool esito = false;
            using (LibreriaDBContext context = new())
            {
                prospetticontabili? prosp = context.prospetticontabili.Where(Tpc => Tpc.aziendeattivita.aziende.Id == idazienda && Tpc.Anno == anno && Tpc.Mese == mese).FirstOrDefault();
                if (prosp != null)
                    esito = true;
            }
            return esito;
        }

        /// <summary>
        /// A new context is created for each call and handed to the generic loader.
        /// </summary>
        public ObservableCollection<Model.Bancaore> CaricaBancaOre()
        {
            return Libreria.GestioneDB.CaricaDati<Model.Bancaore, Libreria.Model.bancaore>(new LibreriaDBContext());
        }
        /// <summary>
        /// Carica il contributo di categoria in base all'anzianità
        /// </summary>
        /// <param name="idlivello"></param>
        /// <param name="decorrenza"></param>
        /// <returns></returns>
        public decimal? GetContributoPrevedi(int idlivello, DateTime decorrenza)
        {
            decimal? contributo = null;
            using (LibreriaDBContext context = new())
            {
                // Versions are sorted newest first, so the first row is the value in force on the
                // given date; with no version on or before that date the result is null.
                ObservableCollection<ctrprevedi>? pre = new(context.ctrprevedi.Where(x => x.IdLivello == idlivello && x.Decorrenza <= decorrenza).OrderByDescending(x => x.Decorrenza));
                if (pre != null && pre.Count > 0)
                    contributo = pre.First().Valore;
                return contributo;
            }
        }

        /// <summary>
        /// Indica se il fondo tra quelli selezionati è di tipo Previdi
        /// </summary>
        /// <param name="idFondiPensione"></param>
        /// <returns></returns>
        internal bool IsPrevedi(int idFondiPensione)
        {
            using (LibreriaDBContext context = new())
            {
                // First throws if no pension fund has this id.
                int? codicecovip = context.fondipensione.Where(fondi => fondi.Id == idFondiPensione).First().CodiceCovip;
                return codicecovip == 136;
            }
        }

        /// <summary>
        /// truova la sommatoria delle indennità di malattia erogate fino a quel momento al dipendente
        /// </summary>
        /// <param name="idevento"></param>
        /// <param name="annoCorrente"></param>
        /// <param name="meseCorrente"></param>
        /// <returns></returns>
        internal decimal CalcolaTotaleIndennizzato(int idevento, int annoCorrente, int meseCorrente)
        {
            // il cedolino corrente deve essere escluso
            int mese = (annoCorrente * 100) + meseCorrente;
            decimal risultato = 0;
            IQueryable<Libreria.Model.cedolinieventicalcoli>? datieventicalcoli;
            using (LibreriaDBContext context = new())
            {
                // Only calculations with indemnity code 5 for this event are summed; rows without
                // an amount add nothing, and with no rows the total is 0.
                datieventicalcoli = context.cedolinieventicalcoli.Where(calcolo => calcolo.IdCedoliniEventi == idevento && calcolo.CodiceIndennita == 5 && calcolo.cedolini.cedolinitipi.MeseCompetenza < mese);
                // The query runs here, while the context is still open; the enumeration must stay
                // inside the using block.
                foreach (var calcolo in datieventicalcoli)
                {
                    if (calcolo.ImportoIndennita != null)
                        risultato += calcolo.ImportoIndennita.Value;
                }
                return risultato;
            }
        }


        /// <summary>
        /// determina quale rapportolavorovarianti considerare in mese/anno
        /// </summary>
        /// <param name="idrapportolavoro"></param>
        /// <param name="mese"></param>
        /// <param name="anno"></param>
        /// <returns></returns>
        public int CercaIdVarianteDipendenteMP(int idrapportolavoro, int mese, int anno)
        {
            int idvariante = 0;
            // Gives the first and last day of the requested month, used to find contract versions
            // that overlap it.
            Libreria.InfoGlobali.DateMese(mese, anno, out DateTime datainizio, out DateTime datafine);

            // cerca le varianti del dipendente
            using (LibreriaDBContext context = new())
            {
                // A version qualifies if it starts by month end and has not ended before month
                // start, on a relationship whose state is not "S", and which is either not
                // dismissed before the month or is in state "T".
                var variantidipendente = context.rapportilavorovarianti.Join(context.rapportilavoro,
                Trlv => Trlv.IdRapportoLavoro, Trl => Trl.Id,
                (Trlv, Trl) => new { Trlv, Trl })
                .Where(x => x.Trlv.IdRapportoLavoro == idrapportolavoro && x.Trlv.Decorrenza <= datafine
                && (x.Trlv.DataFine == null || x.Trlv.DataFine >= datainizio) && x.Trlv.rapportilavoro.Stato != "S"
                && (x.Trlv.rapportilavoro.DataLicenziamento == null || x.Trlv.rapportilavoro.DataLicenziamento >= datainizio
                || (x.Trlv.rapportilavoro.DataLicenziamento < datainizio && x.Trlv.rapportilavoro.Stato == "T")))
                .Select(z => new { Decorrenza = z.Trlv.Decorrenza, IdRapportolavoroVarianti = z.Trlv.Id }).ToList();
                // Among the qualifying versions the one with the latest start date wins; if none
                // qualifies, FirstOrDefault returns null and reading bridator id throws.
                idvariante = variantidipendente.OrderByDescending(z => z.Decorrenza).FirstOrDefault().IdRapportolavoroVarianti;
            }
            return idvariante;
        }
        internal void GetLuogoLavoroDipendente(int idRapportolavoroVarianti, out string indirizzoSedeLavoro, out string localitaSedeLavoro)
        {
            // Both outputs start empty, so a missing version or an unknown place code gives empty
            // strings rather than null.
            indirizzoSedeLavoro = string.Empty;
            localitaSedeLavoro = string.Empty;
            using (LibreriaDBContext context = new())
            {
                var datilavoro = context.rapportilavorovarianti.Where(varianti => varianti.Id == idRapportolavoroVarianti).FirstOrDefault();
                if (datilavoro != null)
                {
                    indirizzoSedeLavoro = datilavoro.IndirizzoLavoro;
                    // The locality comes from the place code of the version through the registry
                    // lookup; the address is copied unchanged.
                    var datocomune = RicercaComuneProvider.GetComune(datilavoro.CodiceLuogoLavoro);
                    if (datocomune != null)
                    {
                        localitaSedeLavoro = datocomune.Descrizione;
                    }
                }
            }
        }
        internal ObservableCollection<Rapportilavoroanf> CaricaAssegni(int idanagrafica, int idente, int meseCompetenza)
        {
            ObservableCollection<Model.Rapportilavoroanf> datirapportianf = new ObservableCollection<Model.Rapportilavoroanf>();

            using (LibreriaDBContext context = new())
            {
                // Only allowances whose start-end month range contains the competence month are
                // loaded; both ends are inclusive, newest start first.
                foreach (var assegno in context.rapportilavoroanf.Where(datianf => datianf.IdAnagrafica == idanagrafica
                && datianf.IdAziendaEnte == idente && meseCompetenza >= datianf.MeseInizio && meseCompetenza <= datianf.MeseFine)
                        .OrderByDescending(datianf => datianf.MeseInizio).ToList())
                {
                    Model.Rapportilavoroanf rapportoassegnifamigliaricorrente = new Model.Rapportilavoroanf();
                    // Each entity is copied into a model object, so changes to the returned items
                    // do not touch the context, which is disposed on return.
                    Libreria.GestioneDB.CopiaProprieta(assegno, rapportoassegnifamigliaricorrente);
                    datirapportianf.Add(rapportoassegnifamigliaricorrente);
                }
            }
            return datirapportianf;
        }
        internal ObservableCollection<Cedolinianf> CaricaAssegniArretrati(int idanagrafica, int idente, int idcedolino, int annomese)
        {
            ObservableCollection<Model.Cedolinianf> datiassegnicedolino = new ();

            using (LibreriaDBContext context = new())
            {
                // Arrears are type "A" rows for months before the current one that are either not
                // yet tied to a payslip (null or 0) or already tied to this payslip, so
                // recalculating it picks them up again.
                foreach (var assegno in context.cedolinianf.Include("rapportilavoroanf").Where(datianf => datianf.rapportilavoroanf.IdAnagrafica == idanagrafica
                && datianf.rapportilavoroanf.IdAziendaEnte == idente && datianf.Tipo == "A" && (datianf.IdCedolini == null || datianf.IdCedolini == 0 || datianf.IdCedolini == idcedolino )
                && datianf.Mese < annomese)
                        .OrderByDescending(datianf => datianf.Mese).ToList())
                {
                    Model.Cedolinianf rapportoassegnifamigliaricorrente = new();
                    Libreria.GestioneDB.CopiaProprieta(assegno, rapportoassegnifamigliaricorrente);
                    // This flag belongs to the linked allowance record rather than to the payslip
                    // row, so it is set by hand after the property copy; the Include ensures the
                    // record is loaded.
                    rapportoassegnifamigliaricorrente.swAnfAlRichiedente = assegno.rapportilavoroanf!.swAnfAlRichiedente;
                    datiassegnicedolino.Add(rapportoassegnifamigliaricorrente);
                }
            }
            return datiassegnicedolino;
        }
    }
}
