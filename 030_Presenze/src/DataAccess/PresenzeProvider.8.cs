using Libreria.DataContext;
using Libreria.Model;
using Microsoft.EntityFrameworkCore;
using Presenze.Model;
using System;
using System.Collections.ObjectModel;
using System.Linq;
using static Libreria.GestioneDB;
using static Libreria.FunzioniNumeriche;
using static Libreria.InfoGlobali;

namespace Presenze.DataAccess
{
    public partial class PresenzeProvider
    {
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
                InfoGlobali.DateMese(mese, anno, out datainizio, out datafine);
                int mesecompetenza = anno * 100 + mese;

                // The ordinary payslip type (Tipo "O") is looked up by a yyyymm key, e.g. March
                // 2024 gives 202403; if no such type exists, FirstOrDefault returns null and
                // reading Id throws.
                int idcedolinitipi = db.cedolinitipi.Where(z => z.MeseCertificazione == mesecompetenza && z.MeseFiscale == mesecompetenza && z.Tipo == "O").FirstOrDefault().Id;


                // Keeps variants of this relationship and activity that overlap the month,
                // skipping state "S"; a relationship dismissed before the month start is kept only
                // in state "T".
                var lrl = (from Trlv in db.rapportilavorovarianti
                           join Trl in db.rapportilavoro on Trlv.IdRapportoLavoro equals Trl.Id
                           where Trlv.IdAziendeAttivita == idattivita && Trlv.Decorrenza <= datafine
                           && (Trlv.DataFine == null || Trlv.DataFine >= datainizio) && Trlv.rapportilavoro.Stato != "S" && Trlv.IdRapportoLavoro == IdRapporto && (
                           Trlv.rapportilavoro.DataLicenziamento == null || Trlv.rapportilavoro.DataLicenziamento >= datainizio || (Trlv.rapportilavoro.DataLicenziamento < datainizio && Trlv.rapportilavoro.Stato == "T"))
                           select new { Trlv, Trl });

                // Takes the first matching variant in unspecified order; with no match, reading
                // Trlv throws.
                rapportilavorovarianti recordplv = lrl.ToList().FirstOrDefault().Trlv;
                cedolini recordpc = db.cedolini.Where(z => z.IdCedoliniTipi == idcedolinitipi && z.IdRapportoLavoroVarianti == recordplv.Id).FirstOrDefault();
                // A payslip is created only once per type and variant, so later calls return the
                // saved Id and leave bridator flags unchanged.
                if (recordpc == null)
                {
                    recordpc = new cedolini();
                    recordpc.IdCedoliniTipi = idcedolinitipi;
                    recordpc.IdRapportoLavoroVarianti = recordplv.Id;
                    bool swRateoMensilita = true, swRateo14 = true, swConguaglio = false;
                    // A dismissal on or before the last day of the month marks the payslip as
                    // closing, which later sets year-end adjustment and severance payout.
                    if (recordplv.rapportilavoro.DataLicenziamento != null && recordplv.rapportilavoro.DataLicenziamento <= new DateTime(anno, mese, 1).AddMonths(1).AddDays(-1)) swConguaglio = true; //Cambio cedolino nel caso licenziato
                    // Dismissed before day 1 of the month: no accruals at all, including the
                    // pension ones driven by swRateo14.
                    if (recordplv.rapportilavoro.DataLicenziamento != null && recordplv.rapportilavoro.DataLicenziamento < new DateTime(anno, mese, 1)) { swRateoMensilita = false; swRateo14 = false; }
                    // Elimino Rateo se licenziato prima dell'inizio mese
                    datainizio = new DateTime(anno, mese, 1);
                    if (recordplv.rapportilavoro.DataAssunzione > datainizio) datainizio = recordplv.rapportilavoro.DataAssunzione;
                    datafine = new DateTime(anno, mese, 1).AddMonths(1).AddDays(-1);  //Mensilizzato
                    if (recordplv.rapportilavoro.DataLicenziamento.IsNullOrZero() == false && recordplv.rapportilavoro.DataLicenziamento < datafine) datafine = recordplv.rapportilavoro.DataLicenziamento.Value;

                    // Fewer than 15 worked days cancels the monthly accruals; e.g. hired on 20
                    // April gives 30 - 20 + 1 = 11 days. Pension accruals follow swRateo14 and are
                    // not affected.
                    if (datafine.Subtract(datainizio).Days + 1 < 15) swRateoMensilita = false; // Dal 8 luglio il rateo non viene fatto se il priodo non è almeno 15 giorni
                    recordpc.swRateoMensilita = swRateoMensilita;
                    recordpc.swRateoFerie = swRateoMensilita; // Il rateo mensilita aggiunto il 22 luglio.
                    recordpc.swRateoPermessi = swRateoMensilita;
                    recordpc.swRateoTfr = swRateoMensilita;
                    recordpc.swRateoFondiPensione = swRateo14;
                    recordpc.swRateoFondiPensioneDipendente = swRateo14;
                    recordpc.swRateoAddizionali = swRateoMensilita;
                    // This overrides the value set above, so additional-tax accrual is always on.
                    recordpc.swRateoAddizionali = true;
                    recordpc.swRateoRatei = true;
                    recordpc.swSospensioneContributiva = false;
                    recordpc.swSospensioneFiscale = false;
                    recordpc.swConguaglio = false;

                    recordpc.swTrattenutaAddizionali = false;
                    // December always carries the year-end adjustment, as does a dismissal within
                    // or before the month.
                    if (swConguaglio || mese == 12) recordpc.swConguaglio = true;
                    if (mese >= 7) recordpc.swRateo730 = true; //Aggiunta gestione cedolini 730
                    if (swConguaglio == true) recordpc.swErogazioneTfr = true; //Aggiunto erogazione TFR per licenziamento
                    recordpc.swEsclusioneDetrazione = recordplv.rapportilavoro.swEsclusioneDetrazione; //Aggiunto esclusione detrazione
                    // Every new payslip is saved with one empty footer row.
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
        /// Lists the weekly rest days that fall within the employee's hire and dismissal dates in
        /// the month, joining any saved substitution for each one.
        /// </summary>
        internal ObservableCollection<Presenzeriposi> LeggiRiposi(Dipendenti dipendenteCorrente, int annoCorrente, int meseCorrente)
        {
            ObservableCollection<Presenzeriposi> collection = new ObservableCollection<Presenzeriposi>();
            DateTime datainizio = new DateTime(annoCorrente, meseCorrente, 1);
            DateTime datafine = new DateTime(annoCorrente, meseCorrente, 1).AddMonths(1).AddDays(-1);
            // Hire or dismissal dates that fall exactly on a month boundary, or outside the month,
            // leave the full month in place.
            if (dipendenteCorrente.DataAssunzione > datainizio && dipendenteCorrente.DataAssunzione < datafine) datainizio = dipendenteCorrente.DataAssunzione;
            if (dipendenteCorrente.DataLicenziamento.IsNullOrZero() == false && dipendenteCorrente.DataLicenziamento < datafine && dipendenteCorrente.DataLicenziamento > datainizio) datafine = dipendenteCorrente.DataLicenziamento.Value;
            using (var db = new LibreriaDBContext())
            {
                for (int giorno = datainizio.Day; giorno <= datafine.Day; giorno++) {
                    DateTime datacorrente = new DateTime(datainizio.Year, datainizio.Month, giorno);
                    DipendentiOreGiorno dg = CercaDipendentiVarianti(dipendenteCorrente, datacorrente);
                    // A missing rest day counts as 0, which matches DayOfWeek.Sunday.
                    int giornoRiposo = 0; if (dg.GiornoRiposo != null) giornoRiposo = (int)dg.GiornoRiposo;
                    if ((int)datacorrente.DayOfWeek == giornoRiposo)
                    {
                        // A day with no saved row keeps Id 0, so RegistraRiposi will insert it
                        // instead of updating.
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

                    if (item.Id != 0)
                    { 
                        // If the row with this Id no longer exists, record is null and the copy
                        // below fails.
                        record = db.presenzeriposi.Where(x => x.Id == item.Id).FirstOrDefault(); 
                    } 
                    else 
                    { 
                        record = new presenzeriposi(); 
                    };

                    CopiaProprieta(item, record);
                    // Id is still 0 only for new rows, which must be added to the context before
                    // saving.
                    if (record.Id == 0) db.presenzeriposi.Add(record);
                    db.SaveChanges();
                }
            }
        }

        #endregion
    }
}
