using System;
using System.Collections.Generic;
using System.Linq;
using System.Windows;
using EsportazioneCP.Model;
using Libreria;
using Libreria.DataContext;
using Libreria.Model;
using System.Collections.ObjectModel;


namespace EsportazioneCP.DataAccess
{
    public class EsportazioneCPProvider
    {
        internal ObservableCollection<Prestiti> CaricaPrestiti(int idazienda,DateTime datarif )
        {
            // The day before the reference date sets the cut-off month, so a reference date on the
            // first of a month counts instalments only up to the month before.
            int anno =  datarif.AddDays(-1).Year;
            int mese =   datarif.AddDays(-1).Month;
            // Packs year and month as yyyymm, e.g. year 2023, month 12 gives 202312, to compare
            // with MeseCompetenza.
            int annomese = anno*100 + mese;


            ObservableCollection<Prestiti> AncoraDaPagare = new ObservableCollection<Prestiti>();

            using (LibreriaDBContext context = new LibreriaDBContext())
                {
                try
                    {
                    var qf =  context.rapportilavororatei.Where(Trateo => Trateo.rapportilavoro.IdAzienda == idazienda && 
                                                      (Trateo.Tipo == "A" || Trateo.Tipo == "T") && 
                                                      Trateo.Situazione != "E" && 
                                                       (Trateo.rapportilavoro.DataLicenziamento == null || Trateo.rapportilavoro.DataLicenziamento >= datarif));
                    // Only payslip instalments whose competence month is at or before the cut-off
                    // count as already paid.
                    var Lrlrt =  qf.Select(Trateo => new { rapporto = Trateo.rapportilavoro, prestito = Trateo, utilizzi = Trateo.cedoliniratei.Where(x=>x.cedolini.cedolinitipi.MeseCompetenza <= annomese) }).ToList();


                    foreach (var item in Lrlrt)
                    {
                        decimal pagato = FunzioniNumeriche.ToDecimal(item.utilizzi.Sum(x => x.ImportoRata));
                        decimal residuo = item.prestito.ImportoComplessivo - pagato;
                        if (residuo > 0)
                        {
                            // Each employee gets one export record, and each of their loans fills
                            // bridator own slot in that record's parallel arrays.
                            Prestiti pre = AncoraDaPagare.FirstOrDefault(x => x.Matricola == item.rapporto.ProgressivoAssunzione);

                            if (pre == null) //Inizializzo il Prestito da esportare per la somma delle singole rate del dipendente
                            {
                                pre = new Prestiti() {Matricola = item.rapporto.ProgressivoAssunzione};
                                AncoraDaPagare.Add(pre);
                            }

                            int index = 0;
                            // A slot is free while bridator Importo is zero. Slots get filled only when
                            // the residual is positive, so this relies on the stored Importo being
                            // non-zero.
                            while ( pre.Importo[index] != 0)
                                index++;

                            if (item.prestito.Situazione == "S")
                                pre.Situazione[index] = "S";
                            if (!FunzioniNumeriche.IsNullOrZero(item.prestito.MeseInizio) && !FunzioniNumeriche.IsNullOrZero(item.prestito.AnnoInizio))
                                pre.DataInizio[index] = new DateTime(FunzioniNumeriche.ToInt(item.prestito.AnnoInizio),FunzioniNumeriche.ToInt(item.prestito.MeseInizio),1).ToString("0dMMyyyy");
                            pre.Importo[index] = item.prestito.ImportoComplessivo;
                            pre.QuoteTrattenute[index] = pagato;
                            // The instalment count is stored only when the loan has no instalment
                            // amount.
                            if (FunzioniNumeriche.IsNullOrZero(item.prestito.ImportoRata))
                                pre.NumeroRate[index] =FunzioniNumeriche.ToInt(item.prestito.NumeroRate);
                            pre.ImportoRata[index] = FunzioniNumeriche.ToDecimal(item.prestito.ImportoRata);
                            pre.Descrizione[index] = item.prestito.Descrizione;
                        }
                    }
                    }
                catch (Exception)
                    {
                    MessageBox.Show(idazienda.ToString());
                    }
                }
            return AncoraDaPagare;
        }


        internal ObservableCollection<rapportilavoro> CaricaScadenze(int idazienda, DateTime datarif)
        {
            int anno = datarif.AddDays(-1).Year;
            int mese = datarif.AddDays(-1).Month;
            int annomese = anno * 100 + mese;


            ObservableCollection<rapportilavoro> rapportilavoro = new ObservableCollection<rapportilavoro>();

            using (LibreriaDBContext context = new LibreriaDBContext())
            {
                try
                {
                    List<rapportilavoro> iscrittiLibri = context.rapportilavoro.Where(Trl => Trl.IdAzienda == idazienda &&
                      (Trl.DataLicenziamento == null || Trl.DataLicenziamento >= datarif) 
                      && Trl.DataTerminePrevista != null && Trl.DataTerminePrevista >= datarif).ToList();
                    rapportilavoro = new ObservableCollection<rapportilavoro>(iscrittiLibri);
                }
                catch (Exception)
                {
                    MessageBox.Show(idazienda.ToString());
                }
            }
            return rapportilavoro;
        }

        internal ObservableCollection<TributiTravasi> CaricaTributiTravasi(int idazienda, int anno, int mese,string tipo,string tipoimporto)
        {


            ObservableCollection<TributiTravasi> TributiBloccati = new ObservableCollection<TributiTravasi>();

            using (LibreriaDBContext context = new LibreriaDBContext())
            {



                // Takes items from periods before the given month. Items from the same year are
                // always included, while those from earlier years are included only if they have
                // no usage recorded.
                var qf = context.tributi.Where(Tt => Tt.IdAzienda == idazienda &&
                                                     Tt.Tipo == tipo &&
                                                     Tt.TipoImporto.Substring(0, 1) == tipoimporto &&
                                                     (Tt.Anno < anno || (Tt.Anno == anno && Tt.Mese < mese)) &&
                                                           (Tt.Anno == anno || Tt.tributiutilizzo == null || Tt.tributiutilizzo.Count() == 0))
                                                      .Select(Tt => new { tributo = Tt, utilizzi = Tt.tributiutilizzo.Select(Ttu => new { utilizzo = Ttu, delega = Ttu.deleghe }) });

                foreach (var t in qf)
                    {
                Libreria.Model.tributi tr = t.tributo;
                var ut = t.utilizzi;

                TributiTravasi tt = new TributiTravasi();
                GestioneDB.CopiaProprieta(tr, tt);

                // Keeps only the first letter, the same part the filter compared against
                // tipoimporto.
                tt.TipoImporto = tt.TipoImporto.Substring(0, 1);
                // Packs the period as month*10000 + year, e.g. month 7, year 2023 gives 72023.
                tt.MeseAnno = tr.Mese * 10000 + tr.Anno;
                // Debito or Credito is set from the full amount before the zeroing below, so it
                // keeps the original figure.
                if (tt.TipoImporto == "D")
                    tt.Debito = tt.Importo;
                else
                    tt.Credito = tt.Importo;

                if (ut != null && ut.FirstOrDefault() !=null)
                {
                    // Only the first usage's delegation supplies the payment date.
                    if (ut.First().delega != null)
                        tt.DataVersamento = ut.First().delega.DataVersamento;
                }
                else
                {
                    // Items with no usage leave with Importo zero, while Debito or Credito still
                    // holds the amount.
                    tt.Importo = 0;

                }

                TributiBloccati.Add(tt);
            }
            }
            return TributiBloccati;
        }


      
    }
}
