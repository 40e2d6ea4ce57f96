using EsportazioneCP.Model;
using Libreria;
using Libreria.DataContext;
using Libreria.Model;
using Microsoft.EntityFrameworkCore;
using System;
using System.Collections.ObjectModel;
using System.Linq;
using System.Windows.Controls;

namespace EsportazioneCP.DataAccess
{
    public class EsportazioneCPProvider
    {
        /// <summary>
        /// Builds one MaturatoTFR per Matricola with per-month totals for months 1 to mese-1 of
        /// anno; the list is empty when mese is 1 because meseal then falls below mesedal.
        /// </summary>
        internal ObservableCollection<MaturatoTFR> CaricaMaturatoTFR(int idazienda, int anno, int mese)
        {
            // Periods are encoded as yyyymm; for anno 2023 and mese 4 the range is 202301 to
            // 202303.
            int mesedal = (anno * 100) + 1;
            int meseal = (anno * 100) + (mese - 1);
            ObservableCollection<MaturatoTFR> liMaturato1 = new ObservableCollection<MaturatoTFR>();

            MaturatoTFR rMaturata;
            int iMese;

            using (LibreriaDBContext db = new LibreriaDBContext())
            {
                // A relationship is included if it has no dismissal date, was dismissed in anno or
                // later, or has annual data for anno.
                var quer = (from Trapp in db.rapportilavoro
                        where Trapp.IdAzienda == idazienda &&
                        (Trapp.DataLicenziamento == null ||
                        ((DateTime)Trapp.DataLicenziamento).Year >= anno ||
                        Trapp.rapportilavorodatiannuali.FirstOrDefault(x => x.Anno == anno) != null)
                        select new
                        {
                            rapporto = Trapp,
                            datiannuali = Trapp.rapportilavorodatiannuali.FirstOrDefault(x => x.Anno == anno)
                        }).ToList();

                // Payslips are filtered with the same relationship rule as quer, so every row in
                // dati belongs to a relationship that quer also returns.
                var dati = (from Tced in db.cedolini
                       where Tced.rapportilavorovarianti.rapportilavoro.IdAzienda == idazienda &&
                                (Tced.rapportilavorovarianti.rapportilavoro.DataLicenziamento == null ||
                                ((DateTime)Tced.rapportilavorovarianti.rapportilavoro.DataLicenziamento).Year >= anno ||
                                Tced.rapportilavorovarianti.rapportilavoro.rapportilavorodatiannuali.FirstOrDefault(x => x.Anno == anno) != null) &&
                                Tced.cedolinitipi.MeseCompetenza >= mesedal && Tced.cedolinitipi.MeseCompetenza <= meseal
                        select new
                        {
                            idrapporto = Tced.rapportilavorovarianti.IdRapportoLavoro,
                            cedolino = Tced,
                            mese = Tced.cedolinitipi.MeseCompetenza % 100,
                            piede = Tced.cedolinipiede.First(),
                            tfr = Tced.cedolinitfr.FirstOrDefault()
                        }).ToList();

                foreach (var item in quer)
                {
                    // Relationships sharing the same ProgressivoAssunzione are merged into one
                    // row, so their totals add up.
                    rMaturata = liMaturato1.FirstOrDefault(p => p.Matricola == item.rapporto.ProgressivoAssunzione);

                    if (rMaturata == null)
                    {
                        rMaturata = new MaturatoTFR();
                        rMaturata.Matricola = item.rapporto.ProgressivoAssunzione;
                        liMaturato1.Add(rMaturata);
                    }

                    foreach (var rDati in dati.Where(x=> x.idrapporto == item.rapporto.IdRapporto))
                    {
                        // MeseCompetenza % 100 gives 1..12, turned here into a zero-based index
                        // into the monthly arrays.
                        iMese = rDati.mese - 1;
                        // Maturato is the company share plus the pension fund share, each net of
                        // bridator IVS contribution.
                        rMaturata.Maturato[iMese] += FunzioniNumeriche.ToDecimal(rDati.piede.AccantonamentoTfrAzienda) - FunzioniNumeriche.ToDecimal(rDati.piede.ContributoIvsTfrAzienda);
                        rMaturata.Maturato[iMese] += FunzioniNumeriche.ToDecimal(rDati.piede.AccantonamentoTfrFondo) - FunzioniNumeriche.ToDecimal(rDati.piede.ContributoIvsTfrFondo);
                        rMaturata.Fondi[iMese] += FunzioniNumeriche.ToDecimal(rDati.piede.AccantonamentoTfrFondo) - FunzioniNumeriche.ToDecimal(rDati.piede.ContributoIvsTfrFondo);
                        rMaturata.Tesoreria[iMese] += FunzioniNumeriche.ToDecimal(rDati.piede.AccantonamentoTfrTesoreria);
                        // Ditta is the company share net of IVS minus the treasury share; with 100
                        // accrued, 5 IVS and 30 to treasury, Ditta gets 65.
                        rMaturata.Ditta[iMese] += FunzioniNumeriche.ToDecimal(rDati.piede.AccantonamentoTfrAzienda) - FunzioniNumeriche.ToDecimal(rDati.piede.ContributoIvsTfrAzienda);
                        rMaturata.Ditta[iMese] -= FunzioniNumeriche.ToDecimal(rDati.piede.AccantonamentoTfrTesoreria);
                    }
                }
            }

            return liMaturato1;
        }


        /// <summary>
        /// Same selection as CaricaMaturatoTFR, but it totals severance advances per Matricola and
        /// month instead of accruals.
        /// </summary>
        internal ObservableCollection<AnticipiTFR> CaricaAnticipiTFR(int idazienda, int anno, int mese)
        {
            int mesedal = (anno * 100) + 1;
            int meseal = (anno * 100) + (mese - 1);
            ObservableCollection<AnticipiTFR> liAnticipi1 = new ObservableCollection<AnticipiTFR>();

            AnticipiTFR rAnticipi;
            int iMese;

            using (LibreriaDBContext db = new LibreriaDBContext())
            {
                var quer = (from Trapp in db.rapportilavoro
                        where Trapp.IdAzienda == idazienda &&
                        (Trapp.DataLicenziamento == null ||
                        ((DateTime)Trapp.DataLicenziamento).Year >= anno ||
                        Trapp.rapportilavorodatiannuali.FirstOrDefault(x => x.Anno == anno) != null)
                        select new
                        {
                            rapporto = Trapp,
                            datiannuali = Trapp.rapportilavorodatiannuali.FirstOrDefault(x => x.Anno == anno)
                        }).ToList();

                var dati = (from Tced in db.cedolini
                       where Tced.rapportilavorovarianti.rapportilavoro.IdAzienda == idazienda &&
                                (Tced.rapportilavorovarianti.rapportilavoro.DataLicenziamento == null ||
                                ((DateTime)Tced.rapportilavorovarianti.rapportilavoro.DataLicenziamento).Year >= anno ||
                                Tced.rapportilavorovarianti.rapportilavoro.rapportilavorodatiannuali.FirstOrDefault(x => x.Anno == anno) != null) &&
                                Tced.cedolinitipi.MeseCompetenza >= mesedal && Tced.cedolinitipi.MeseCompetenza <= meseal
                        select new
                        {
                            idrapporto = Tced.rapportilavorovarianti.IdRapportoLavoro,
                            cedolino = Tced,
                            mese = Tced.cedolinitipi.MeseCompetenza % 100,
                            piede = Tced.cedolinipiede.First(),
                            tfr = Tced.cedolinitfr.FirstOrDefault()
                        }).ToList();

                foreach (var item in quer)
                {
                    rAnticipi = liAnticipi1.FirstOrDefault(p => p.Matricola == item.rapporto.ProgressivoAssunzione);

                    if (rAnticipi == null)
                    {
                        rAnticipi = new AnticipiTFR();
                        rAnticipi.Matricola = item.rapporto.ProgressivoAssunzione;
                        liAnticipi1.Add(rAnticipi);
                    }

                    foreach (var rDati in dati.Where(x=> x.idrapporto == item.rapporto.IdRapporto))
                    {
                        iMese = rDati.mese - 1;
                        // Advances and down payments both count toward the month's total.
                        rAnticipi.Anticipi[iMese] +=FunzioniNumeriche.ToDecimal(rDati.piede.AnticipiTfr);
                        rAnticipi.Anticipi[iMese] +=FunzioniNumeriche.ToDecimal(rDati.piede.AccontiTfr);
                        // The treasury recovery is only moved out of Anticipi and into Tesoreria
                        // in months with a non-zero advance; a recovery alongside only a down
                        // payment is ignored.
                        if (FunzioniNumeriche.ToDecimal(rDati.piede.AnticipiTfr)!=0)
                        {
                            rAnticipi.Anticipi[iMese] -= FunzioniNumeriche.ToDecimal(rDati.piede.QuotaRecuperataTesoreria);
                            rAnticipi.Tesoreria[iMese] += FunzioniNumeriche.ToDecimal(rDati.piede.QuotaRecuperataTesoreria);
                        }
                    }
                }
            }

            return liAnticipi1;
        }

    }
}
