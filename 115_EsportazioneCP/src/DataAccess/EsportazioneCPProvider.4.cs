using System;
using System.Collections.ObjectModel;
using System.Linq;
using EsportazioneCP.Model;
using Libreria;
using Libreria.DataContext;
using Libreria.Enumeratori;
using Libreria.Model;

namespace EsportazioneCP.DataAccess
{
    public class EsportazioneCPProvider
    {


        /// <summary>
        /// Carica i dati per la tabella Detrazioni
        /// </summary>
        internal ObservableCollection<DatiDetrazioni> CaricaDatiDetrazioni(int idazienda, int anno, int mese)
        {

            // MeseCompetenza is compared as a yyyymm integer: for anno 2024, mese 5 the range is
            // 202401 to 202404. With mese 1 the upper bound is 202400, below the lower one, so no
            // payslips are read and only the current month is counted.
            int mesedal = anno * 100 + 1;
            int meseal = (anno * 100) + (mese - 1);

            var obj = new ObservableCollection<DatiDetrazioni>();

            using (var ctx = new LibreriaDBContext())
            {


                //recupero i cedolini dal 01 dell'anno al mese-1
                var cedoliniMese = from Tced in ctx.cedolini
                                   where Tced.rapportilavorovarianti.rapportilavoro.IdAzienda == idazienda
                                   && (Tced.cedolinitipi.MeseCompetenza >= mesedal &&
                                   Tced.cedolinitipi.MeseCompetenza <= meseal)
                                   select new
                                   {
                                       Matricola = Tced.rapportilavorovarianti.rapportilavoro.ProgressivoAssunzione,
                                       Tced.GiorniDetrazioni,
                                       mese = Tced.cedolinitipi.MeseCompetenza % 100
                                   };


                foreach (var item in cedoliniMese)
                {
                    // Matricola is the key that merges payslip and relationship rows into one
                    // entry per employee; lookup is linear, so cost grows with the square of the
                    // number of employees.
                    var dati = obj.FirstOrDefault(x => x.Matricola == item.Matricola);

                    if (dati == null)
                    {
                        dati = new DatiDetrazioni()
                        {
                            Matricola = item.Matricola
                        };
                        obj.Add(dati);
                    }

                    int indgg = item.mese - 1;

                    // Payslip days for the same employee and month are summed; when several
                    // payslips fall in one month they add up before the February cap below.
                    dati.Giorni[indgg] += (int)((decimal?)item.GiorniDetrazioni).ToDecimal();

                    // February is capped at 28 days even in leap years, and the cap is applied
                    // after each addition so the running total never exceeds it.
                    if (item.mese == 2 && dati.Giorni[indgg] > 28)
                        dati.Giorni[indgg] = 28;

                }




                // Last day of the month, e.g. 2024-02-29 for anno 2024, mese 2, found by stepping
                // to the next month's first day and back one day.
                var dataInizioMese = new DateTime(anno, mese, 1);
                var dataFineMese = dataInizioMese.AddMonths(1).AddDays(-1);


                // Selects employment relationships that overlap the requested month at any point,
                // including those still open with no termination date.
                var rapporti = from Trapp in ctx.rapportilavoro
                               where Trapp.IdAzienda == idazienda && Trapp.DataAssunzione <= dataFineMese &&
                               (Trapp.DataLicenziamento == null || Trapp.DataLicenziamento >= dataInizioMese)
                               select new
                               {
                                   Matricola = Trapp.ProgressivoAssunzione,
                                   Trapp.DataAssunzione,
                                   Trapp.DataLicenziamento
                               };

                foreach (var item in rapporti)
                {
                    var dati = obj.FirstOrDefault(x => x.Matricola == item.Matricola);

                    if (dati == null)
                    {
                        dati = new DatiDetrazioni()
                        {
                            Matricola = item.Matricola
                        };
                        obj.Add(dati);
                    }

                    var d1 = dataInizioMese;
                    var d2 = dataFineMese;

                    // A hire date inside the month moves the start forward; a hire before the
                    // month keeps the first of the month.
                    if (item.DataAssunzione > d1 && item.DataAssunzione <= dataFineMese)
                        d1 = item.DataAssunzione;

                    // A termination inside the month moves the end back; a termination on the last
                    // day leaves it unchanged.
                    if (item.DataLicenziamento != null && item.DataLicenziamento < dataFineMese)
                        d2 = item.DataLicenziamento.Value;

                    // Current-month days always go to the slot for mese, on top of any payslip
                    // days already there for that month.
                    int indgg = mese - 1;

                    // Both ends are inclusive: hire on the 10th of a 30-day month gives 30 - 10 +
                    // 1 = 21 days. Dates are assumed to carry no time part, otherwise Days
                    // truncates.
                    int gg = (d2.Subtract(d1).Days+1);

                    if (mese == 2 && gg > 28)
                        gg = 28;

                    // Unlike the payslip path, the 28-day February cap is applied to this month's
                    // days alone, before they are added to the slot.
                    dati.Giorni[indgg] += (int)((decimal?)gg).ToDecimal();



                }
            }
            return obj;
        }


        internal ObservableCollection<DatiFerieRol> CaricaDatiFerieRol(int idazienda, int anno, int mese)
        {

            // Same yyyymm range as the deductions: payslips from January up to the month before
            // mese, none when mese is 1.
            int mesedal = anno * 100 + 1;
            int meseal = (anno * 100) + (mese - 1);

            var obj = new ObservableCollection<DatiFerieRol>();

            using (var ctx = new LibreriaDBContext())
            {


                //recupero i cedolini dal 01 dell'anno al mese-1
                var cedoliniMese = from Tced in ctx.cedolini
                                   where Tced.rapportilavorovarianti.rapportilavoro.IdAzienda == idazienda
                                   && (Tced.cedolinitipi.MeseCompetenza >= mesedal &&
                                   Tced.cedolinitipi.MeseCompetenza <= meseal)
                                   select new
                                   {
                                       Matricola = Tced.rapportilavorovarianti.rapportilavoro.ProgressivoAssunzione,
                                       Cedolino = Tced,
                                       mese = Tced.cedolinitipi.MeseCompetenza % 100
                                   };


                foreach (var item in cedoliniMese)
                {
                    //recupero la riga relativa al dipendente
                    var dati = obj.FirstOrDefault(x => x.Matricola == item.Matricola);

                    //se non ho nulla aggiungo i dati del dipendente
                    if (dati == null)
                    {
                        dati = new DatiFerieRol()
                        {
                            Matricola = item.Matricola
                        };
                        obj.Add(dati);
                    }

                    // Accrued and taken holiday and leave are plain sums over every payslip in the
                    // range, with no per-month cap.
                    dati.FerieMaturate += item.Cedolino.CoefficienteFerie.ToDecimal();
                    dati.RiposiMaturati += item.Cedolino.CoefficientePermessi.ToDecimal();

                    dati.FerieGodute += item.Cedolino.FerieMese.ToDecimal();
                    dati.RiposiGoduti += item.Cedolino.PermessiMese.ToDecimal();


                }


                var dataInizioMese = new DateTime(anno, mese, 1);
                var dataFineMese = dataInizioMese.AddMonths(1).AddDays(-1);


                var rapporti = from Trapp in ctx.rapportilavoro
                               where Trapp.IdAzienda == idazienda && Trapp.DataAssunzione <= dataFineMese &&
                               (Trapp.DataLicenziamento == null || Trapp.DataLicenziamento >= dataInizioMese)
                               select new
                               {
                                   Matricola = Trapp.ProgressivoAssunzione,
                                   DatiAnnuali = Trapp.rapportilavorodatiannuali.FirstOrDefault(x => x.Anno == anno)
                               };

                foreach (var item in rapporti)
                {

                    //recupero la riga relativa al dipendente
                    var dati = obj.FirstOrDefault(x => x.Matricola == item.Matricola);

                    //se non ho nulla aggiungo i dati del dipendente
                    if (dati == null)
                    {
                        dati = new DatiFerieRol()
                        {
                            Matricola = item.Matricola
                        };
                        obj.Add(dati);
                    }



                    if (item.DatiAnnuali != null)
                    {
                        // Previous-year balances are assigned, not added, so if an employee
                        // appears more than once the last row read wins.
                        dati.FerieAP = (item.DatiAnnuali.FerieResidue).ToDecimal();
                        dati.RiposiAP = (item.DatiAnnuali.PermessiResidui).ToDecimal();
                    }




                }
            }


            return obj;
        }




    }
}
