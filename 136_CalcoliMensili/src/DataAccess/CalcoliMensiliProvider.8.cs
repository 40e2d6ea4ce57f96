using CalcoliMensili.Model;
using Libreria.DataContext;
using Libreria.Model;
using System.Collections.ObjectModel;
using System.Linq;
using CalcoliMensili.DataAccess;
using DomainData = CalcoliMensili.Model;

namespace CalcoliMensili.DataAccess
{
    public partial class CalcoliMensiliProvider
    {
        private Model.Aziende PrendiDatiAzienda(int idazienda)
        {
            using (LibreriaDBContext db = new LibreriaDBContext())
            {
                // Returns null when the company or bridator registry row does not exist.
                // DescrizioneInterna falls back to RagionprineVane when empty.
                var box = (from aziende in db.aziende join anagrafica in db.anagrafica on aziende.IdAnagrafica equals anagrafica.Id
                           where aziende.Id == idazienda select new { aziende, anagrafica }).Select(h => new Model.Aziende
                           {
                               Id = h.aziende.Id,
                               Codice = h.aziende.Codice,
                               RagionprineVane = h.anagrafica.RagionprineVane,
                               CodiceFiscale = h.anagrafica.CodiceFiscale,
                               PartitaIva = h.anagrafica.PartitaIva,
                               DescrizioneInterna = (string.IsNullOrEmpty(h.anagrafica.DescrizioneInterna)==false? h.anagrafica.DescrizioneInterna:h.anagrafica.RagionprineVane),
                               IdAnagrafica = h.anagrafica.Id,
                               IdStudio = h.aziende.Studio,
                               IrregolaritaContributiva = h.aziende.IrregolaritaContributiva,
                           }).FirstOrDefault();
                return box;
            }
        }

        public ObservableCollection<DomainData.SelezioniAnagrafiche> CaricaSelezioniAnagrafiche()
        {
            ObservableCollection<DomainData.SelezioniAnagrafiche> fPermanente = GetSelezioniAnagrafiche();
            ObservableCollection<DomainData.SelezioniAnagrafiche> fTemporanea = new ObservableCollection<DomainData.SelezioniAnagrafiche>();

            // Rows with IdSelezioniAnagrafiche 0 are selection headers. The others are detail rows
            // pointing to a header's Id.
            foreach (DomainData.SelezioniAnagrafiche record in fPermanente.Where(z => z.IdSelezioniAnagrafiche == 0))
            {
                record.SelezioniAnagraficheDettaglio = new ObservableCollection<int>();
                fTemporanea.Add(record);
            }
            foreach (DomainData.SelezioniAnagrafiche record in fPermanente.Where(z => z.IdSelezioniAnagrafiche != 0))
            {
                var torecord = fTemporanea.FirstOrDefault(z => z.Id == record.IdSelezioniAnagrafiche);
                // Detail rows whose header is absent are dropped. IdAnagrafica must have a value
                // here.
                if (torecord != null) torecord.SelezioniAnagraficheDettaglio.Add(record.IdAnagrafica.Value);
            }
            return fTemporanea;
        }

        private ObservableCollection<DomainData.SelezioniAnagrafiche> GetSelezioniAnagrafiche()
        {
            return Libreria.GestioneDB.CaricaDati<DomainData.SelezioniAnagrafiche, Libreria.Model.selezionianagrafiche>(new LibreriaDBContext());
        }
        internal void CalcoloIncentivoTRIE(DomainData.Rapportilavoro rapporto, DomainData.Cedolini cedolino, int annocorrente, int mesecorrente, ref decimal incentivocorrente, ref decimal incentivocredito)
        {
            var datainizio = rapporto.DataAssunzione;
            if (Libreria.FunzioniNumeriche.IsNullOrZero(rapporto.DataTrasformazioneTI) == false) datainizio = rapporto.DataTrasformazioneTI.Value;
            // The relief lasts three years less one day. For example, a start of 2022-05-10 ends
            // on 2025-05-09, or earlier if the contract ends first.
            var datafine = datainizio.AddYears(3);
            datafine = datafine.AddDays(-1);
            if (Libreria.FunzioniNumeriche.IsNullOrZero(rapporto.DataLicenziamento) == false && rapporto.DataLicenziamento < datafine) datafine = rapporto.DataLicenziamento.Value;
            var fannomese = annocorrente * 100 + mesecorrente;
            var ffinannomese = datafine.Year * 100 + datafine.Month;
            // Months after the end month grant nothing and leave both ref totals unchanged.
            if (fannomese > ffinannomese) return;
            // Relief-year index counted from the start date. For example, a start of 2022-05-10
            // and a payslip for 2023-04 give 2023-2022+1 = 2, then 4 < 5 lowers it to year 1.
            var fanni = annocorrente - datainizio.Year + 1;
            if (mesecorrente < datainizio.Month) fanni--;
            int fgiorni = 0;
            var fcontributi = Libreria.FunzioniNumeriche.Arrotonda(cedolino.Piede.ImponibilprineVane.Value * cedolino.Piede.AliquotaRiduzioneL1902015.Value / 100, 2);
            // Outside the start month, or when the start falls on day 1, the whole month belongs
            // to a single relief year and is handled in one call.
            if (mesecorrente != datainizio.Month || (mesecorrente == datainizio.Month && datainizio.Day == 1))
            {
                if (mesecorrente == datafine.Month && annocorrente == datafine.Year) fgiorni = datafine.Day;
                CalcolaIncentivoTRIE(rapporto, cedolino, fanni, fannomese, fgiorni, ref incentivocorrente, ref incentivocredito, fcontributi);
                return;
            }

            decimal fcontributiparziali = 0;
            // In the start month, the days before the start day belong to the previous relief
            // year. In the first calendar year there is no previous relief year, so this share is
            // skipped.
            if (annocorrente != datainizio.Year && (Libreria.FunzioniNumeriche.IsNullOrZero(cedolino.GiorniDetrazioni) == false || cedolino.TipoCedolino.Tipo != "O"))
            {
                fgiorni = datainizio.Day - 1;
                if (mesecorrente == datafine.Month && annocorrente == datafine.Year && datafine.Day < datainizio.Day) fgiorni = datafine.Day;
                // Without detraction days the whole month's contributions go to the previous-year
                // share, which leaves nothing for the second call.
                if (Libreria.FunzioniNumeriche.IsNullOrZero(cedolino.GiorniDetrazioni)) fcontributiparziali = fcontributi;
                else fcontributiparziali = Libreria.FunzioniNumeriche.Arrotonda(fcontributi * fgiorni / cedolino.GiorniDetrazioni.Value, 2);
                CalcolaIncentivoTRIE(rapporto, cedolino, fanni - 1, fannomese, fgiorni, ref incentivocorrente, ref incentivocredito, fcontributiparziali);
            }
            // Days from the start day to month end. For example, a 31-day month with start day 10
            // gives 22 days. A 29-day month counts one day fewer.
            fgiorni = System.DateTime.DaysInMonth(annocorrente, mesecorrente) - datainizio.Day + 1;
            if (System.DateTime.DaysInMonth(annocorrente, mesecorrente) == 29) fgiorni--;
            // The relief ends before the start day in this month, so no current-year share exists.
            if (mesecorrente == datafine.Month && annocorrente == datafine.Year && datafine.Day < datainizio.Day) return;
            if (mesecorrente == datafine.Month && annocorrente == datafine.Year && datafine.Day >= datainizio.Day) fgiorni = datafine.Day - datainizio.Day + 1;
            decimal fcontributifinali = fcontributi - fcontributiparziali;
            CalcolaIncentivoTRIE(rapporto, cedolino, fanni, fannomese, fgiorni, ref incentivocorrente, ref incentivocredito, fcontributifinali);
        }
        /// <summary>
        /// Handles one record per contract, relief year and year-month under code TRIE. Here anno
        /// is the relief-year index (1 to 3), not a calendar year, so the annual totals are summed
        /// over the months of that relief year.
        /// </summary>
        private void CalcolaIncentivoTRIE(DomainData.Rapportilavoro rapporto, DomainData.Cedolini cedolino, int anno, int annomese, int giornimese, ref decimal incentivocorrente, ref decimal incentivocredito, decimal contributi)
        {
            decimal giornimax = 100;
            using LibreriaDBContext db = new LibreriaDBContext();
            var testatamesiprecedenti = db.rapportilavoroincentivi.Where(x => x.IdRapportoLavoro == rapporto.Id && x.Anno == anno && x.AnnoMese < annomese && x.Codice == "TRIE");
            var testatamese = db.rapportilavoroincentivi.FirstOrDefault(x => x.IdRapportoLavoro == rapporto.Id && x.Anno == anno && x.AnnoMese == annomese && x.Codice == "TRIE");
            if (testatamese == null) testatamese = new rapportilavoroincentivi { IdRapportoLavoro = rapporto.Id, Anno = anno, AnnoMese = annomese, Codice = "TRIE" };
            // The monthly threshold is set only while the record has none, so recalculating the
            // same month keeps the stored value.
            if (Libreria.FunzioniNumeriche.IsNullOrZero(testatamese.Soglia)) // Calcoliamo la soglia mensile del TRIE
            {
                testatamese.Soglia = Libreria.FunzioniNumeriche.Arrotonda(671.66M * cedolino.PercentualePartTime.Value / 100, 2);
                if (giornimese != 0)
                {
                    // Prorated by days: 22.08 per day times the part-time percentage divided by
                    // 100. For example, 20 days at 50% gives 220.80, capped at 671.66.
                    testatamese.Soglia = (22.08M * giornimese * cedolino.PercentualePartTime) / giornimax;
                    if (testatamese.Soglia > 671.66M) testatamese.Soglia = 671.66M;
                }
            }
            // Contributions add to the stored value rather than replacing it.
            testatamese.ContributiPieni = Libreria.FunzioniNumeriche.AggiungiValore(testatamese.ContributiPieni, contributi);
            // Amounts already saved for this month before this run, counted in the annual total
            // below.
            var importoincentivomeseprecedente = testatamese.ImportoCorrente;
            var cedolicenzacreditomeseprecedente = testatamese.CreditoUtilizzato;

            // Calcolo la soglia annua dell'incentivo
            var soglia = Libreria.FunzioniNumeriche.AggiungiValore(testatamesiprecedenti.Sum(x => x.Soglia), testatamese.Soglia);

            // Calcolo il totale dei contributi annua
            var contributiannui = Libreria.FunzioniNumeriche.AggiungiValore(testatamesiprecedenti.Sum(x => x.ContributiPieni), testatamese.ContributiPieni);

            // Calcolo la somma degli incentivi e dei crediti utilizzati già riportati nell'anno
            var importo = Libreria.FunzioniNumeriche.AggiungiValore(testatamesiprecedenti.Sum(x => x.ImportoCorrente), testatamesiprecedenti.Sum(x => x.CreditoUtilizzato));
            importo = Libreria.FunzioniNumeriche.AggiungiValore(importo, importoincentivomeseprecedente);
            importo = Libreria.FunzioniNumeriche.AggiungiValore(importo, cedolicenzacreditomeseprecedente);
            // Arrears count against the annual cap only in the first relief year.
            if (anno == 1) importo = Libreria.FunzioniNumeriche.AggiungiValore(importo, rapporto.IncentivoArretrati);

            // Calcolo se è possibile riportare ulteriore incentivo nel mese
            var fdiffimporto = Libreria.FunzioniNumeriche.ToDecimal(Libreria.FunzioniNumeriche.SottraiValore(soglia, importo));
            if (fdiffimporto > 0)
            {
                decimal fdiffcontributi = Libreria.FunzioniNumeriche.ToDecimal(contributiannui) - Libreria.FunzioniNumeriche.ToDecimal(importo);
                if (fdiffcontributi > 0)
                {
                    // The grant is limited by both the remaining annual cap and the remaining
                    // contributions.
                    if (fdiffcontributi > fdiffimporto) fdiffcontributi = fdiffimporto;
                    decimal fimportoprecedente = Libreria.FunzioniNumeriche.ToDecimal(testatamese.ImportoCorrente) + fdiffcontributi + Libreria.FunzioniNumeriche.ToDecimal(cedolicenzacreditomeseprecedente);
                    // Any amount above this month's threshold is recorded as used credit instead
                    // of current incentive.
                    if (fimportoprecedente > testatamese.Soglia)
                    {
                        testatamese.ImportoCorrente = testatamese.Soglia;
                        testatamese.CreditoUtilizzato = fimportoprecedente - Libreria.FunzioniNumeriche.ToDecimal(testatamese.Soglia);
                    }
                    else testatamese.ImportoCorrente = fimportoprecedente;

                    // Se si è superata la soglia dei contributi "pieni" si riporta il surplus nel credito-utilizzato
                    if (testatamese.ImportoCorrente > testatamese.ContributiPieni)
                    {
                        var fimportosurplus = Libreria.FunzioniNumeriche.SottraiValore(testatamese.ImportoCorrente, testatamese.ContributiPieni);
                        testatamese.ImportoCorrente = testatamese.ContributiPieni;
                        testatamese.CreditoUtilizzato = Libreria.FunzioniNumeriche.AggiungiValore(testatamese.CreditoUtilizzato, fimportosurplus);
                    }
                }
            }

            // Se l'importo del mese sommato all'incentivo già calcolato supera la soglia massima mensile, si riduce l'eccedenza
            decimal fsogliamax = 671.66M * cedolino.PercentualePartTime.Value / 100;
            fsogliamax = Libreria.FunzioniNumeriche.Arrotonda(fsogliamax, 2);
            // Incentive already granted for this payslip by an earlier call (the split start
            // month) shares the same monthly cap. At 100% part-time that cap is 671.66.
            if (testatamese.ImportoCorrente + incentivocorrente > fsogliamax)
            {
                decimal fdatonuovo = Libreria.FunzioniNumeriche.ToDecimal(testatamese.ImportoCorrente) + incentivocorrente - fsogliamax;
                testatamese.ImportoCorrente = testatamese.ImportoCorrente - fdatonuovo;
                // The stored threshold is lowered by the same excess, so later annual sums do not
                // count it.
                testatamese.Soglia = testatamese.Soglia - fdatonuovo;
            }

            // Id 0 means the record was created above and has not been saved yet.
            if (testatamese.Id == 0) db.Add(testatamese);
            Libreria.GestioneDB.Salvadati(db);
            // Totals accumulate through ref because one payslip can trigger two calls.
            incentivocorrente = incentivocorrente + Libreria.FunzioniNumeriche.ToDecimal(testatamese.ImportoCorrente);
            incentivocredito = incentivocredito + Libreria.FunzioniNumeriche.ToDecimal(testatamese.CreditoUtilizzato);
        }
    }
}
