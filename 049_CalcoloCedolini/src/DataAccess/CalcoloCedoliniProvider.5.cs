using CalcoloCedolini.Model;
using Libreria;
using Libreria.Model;
using System;
using System.Linq;
using Libreria.DataContext;
using System.Collections.ObjectModel;
using static Libreria.FunzioniNumeriche;
using Microsoft.EntityFrameworkCore;

namespace CalcoloCedolini.DataAccess
{
    public partial class CalcoloCedoliniProvider
    {
        #region Caricamento Dati Dipendente

        /// <summary>
        /// Loads the employee for a payslip. When the activity groups payslips, it also gathers the
        /// month's employment periods and their extra amounts.
        /// </summary>
        public CalcoloCedolini.Model.Dipendenti CaricaDipendente(int idcedolino, int mese, int anno, Model.Aziendeattivita Taziendeattivita)
        {
            using (var ctX = new LibreriaDBContext())
            {
                // First throws if the payslip id does not exist, while the FirstOrDefault lookups
                // that follow give null.
                var cedolino = ctX.cedolini.First(x => x.Id == idcedolino);
                var item = ctX.rapportilavorovarianti.Include("rapportilavoro").Where(Trlv => Trlv.Id == cedolino.IdRapportoLavoroVarianti).FirstOrDefault();
                Dipendenti dipendente = PrendiDatiDipendente(item.Id, mese, anno);

                #region Caricamento Date Inizio Fine

                if (Taziendeattivita.swRaggruppamentoCedolini == true)
                {
                    dipendente.RapportiPelreLixxtraDate = new ObservableCollection<RapportiPelreLixxtraDate>();
                    InfoGlobali.DateMese(mese, anno, out DateTime datainizio, out DateTime datafine);

                    // Every employment period of the same person at the same company and activity
                    // is collected, skipping rows with status "S". A period qualifies if it starts
                    // inside the month, or starts before bridator end and has no termination date or
                    // one not earlier than the first day.
                    var resultList = (from TRLV in ctX.rapportilavorovarianti
                                      join TRL in ctX.rapportilavoro on TRLV.IdRapportoLavoro equals TRL.Id 
                                      where TRL.IdAzienda == item.rapportilavoro.IdAzienda
                                      && TRL.IdAnagrafica == item.rapportilavoro.IdAnagrafica
                                      && TRL.Stato != "S"
                                      && (TRL.DataAssunzione >= datainizio && TRL.DataAssunzione <= datafine || TRL.DataAssunzione <= datafine && (TRL.DataLicenziamento == null || TRL.DataLicenziamento >= datainizio))
                                      && TRLV.IdAziendeAttivita == Taziendeattivita.Id
                                      select new { DataInizio = TRL.DataAssunzione, DataFine = TRL.DataLicenziamento, DataTerminePrevista = TRL.DataTerminePrevista,ImportoExtra = TRL.ImportoExtra }).ToList();


                    foreach(var r in resultList)
                    {
                        RapportiPelreLixxtraDate rapportiPelreLixxtraDate = new RapportiPelreLixxtraDate();
                        rapportiPelreLixxtraDate.DataInizio = r.DataInizio;
                        // The end starts equal to the start, so a period with neither planned nor
                        // actual end keeps a single-day span unless the month clamp changes it.
                        rapportiPelreLixxtraDate.DataFine = r.DataInizio;

                        // Periods hired before the month are clipped to bridator first day.
                        if (r.DataInizio < datainizio)
                            rapportiPelreLixxtraDate.DataInizio = datainizio;

                        if (!IsNullOrZero(r.DataTerminePrevista))
                            rapportiPelreLixxtraDate.DataFine = r.DataTerminePrevista.Value;
                        
                        // The actual termination date is applied after the planned end, so it wins
                        // when both are set.
                        if (!IsNullOrZero(r.DataFine))
                            rapportiPelreLixxtraDate.DataFine = r.DataFine.Value;

                        // Ends past the month are clipped to bridator last day. Example: hired
                        // mid-month, planned end next month, no termination date, gives a span
                        // from the hire date to the month's last day.
                        if (rapportiPelreLixxtraDate.DataFine > datafine)
                            rapportiPelreLixxtraDate.DataFine = datafine;
                        
                        dipendente.RapportiPelreLixxtraDate.Add(rapportiPelreLixxtraDate);


                        // Extra amounts of all matching periods are summed onto the employee,
                        // which already holds whatever PrendiDatiDipendente set.
                        dipendente.ImportoExtra = AggiungiValore(dipendente.ImportoExtra, r.ImportoExtra);
                    }
                }

                return dipendente;

                #endregion
            }
        }
        /// <summary>
        /// Rebuilds the employee for another month, carrying over the periods and extra amount
        /// already computed rather than querying them again.
        /// </summary>
        public CalcoloCedolini.Model.Dipendenti CaricaDipendente(Dipendenti dipendente, int mese, int anno)
        {
            using (var ctX = new LibreriaDBContext())
            {
                var item = ctX.rapportilavorovarianti.Where(Trlv => Trlv.Id == dipendente.IdRapportolavoroVarianti).FirstOrDefault();
                Dipendenti dipendenteOut = PrendiDatiDipendente(item.Id, mese, anno);

                #region Caricamento Date Inizio Fine

                if (dipendente.RapportiPelreLixxtraDate != null)
                {
                    dipendenteOut.RapportiPelreLixxtraDate = new ObservableCollection<RapportiPelreLixxtraDate>();

                    foreach (var rle in dipendente.RapportiPelreLixxtraDate)
                    {
                        // Istanzio nuova riga, in questo modo tengo in memoria i valori della riga sulla classe del dipendente.
                        RapportiPelreLixxtraDate rtmp = new RapportiPelreLixxtraDate();
                        GestioneDB.CopiaProprieta(rle, rtmp);

                        dipendenteOut.RapportiPelreLixxtraDate.Add(rtmp);
                    }
                }
                // The extra amount is copied even when the period list is null.
                dipendenteOut.ImportoExtra = dipendente.ImportoExtra;

                return dipendenteOut;

                #endregion
            }
        }
        public CalcoloCedolini.Model.Dipendenti CaricaDipendenteEsterno(Dipendenti dipendente, int mese, int anno)
        {
            using (var ctX = new LibreriaDBContext())
            {
                var item = ctX.rapportilavorovarianti.Where(Trlv => Trlv.Id == dipendente.IdRapportolavoroVarianti).FirstOrDefault();
                Dipendenti dipendenteOut = PrendiDatiDipendente(item.Id, mese, anno);

                // Contract weekly hours are the default, and the hours set on the employment
                // variant replace them when present.
                dipendenteOut.OreSettimanali = item.contratti.OreSettimanali.ToDecimal();
                if (item.OreSettimanali != null) dipendenteOut.OreSettimanali = (decimal)item.OreSettimanali;

                // Effective hours equal the weekly hours unless part-time hours are set and not
                // zero.
                dipendenteOut.OreSettimanaliEffettive = dipendenteOut.OreSettimanali;
                
                if(!IsNullOrZero(item.OrePartTime))
                    dipendenteOut.OreSettimanaliEffettive = (decimal)item.OrePartTime;

                return dipendenteOut;
            }
        }

        #endregion

        #region Salva Dati

        internal void AggiornaCedolinitipi(Model.Cedolinitipi CedolinitipiCorrente)
        {
            using (var ctX = new LibreriaDBContext())
            {
                cedolinitipi item = null;
                // An Id of 0 marks a new payslip type to insert; any other Id updates the stored
                // row.
                if (CedolinitipiCorrente.Id == 0)
                {
                    item = new cedolinitipi();
                    ctX.Add(item);
                }
                else
                    item = ctX.cedolinitipi.FirstOrDefault(x => x.Id == CedolinitipiCorrente.Id);

                item.Descrizione = CedolinitipiCorrente.Descrizione;
                item.MeseCompetenza = CedolinitipiCorrente.MeseCompetenza;
                item.MeseFiscale = CedolinitipiCorrente.MeseFiscale;
                item.MeseCertificazione = CedolinitipiCorrente.MeseCertificazione;

                item.swAddizionali = CedolinitipiCorrente.swAddizionali;
                item.swRatei = CedolinitipiCorrente.swRatei;

                item.Tipo = CedolinitipiCorrente.Tipo;


                GestioneDB.Salvadati(ctX);

                // After saving, the Id stored on the row is written back to the caller's object,
                // so a newly inserted type gets bridator generated key.
                CedolinitipiCorrente.Id = item.Id;
            }
        }
        internal void CancellaCedolinitipi(Model.Cedolinitipi CedolinitipiCorrente)
        {
            using (var ctX = new LibreriaDBContext())
            {
                //Delete
                cedolinitipi disponibile = ctX.cedolinitipi.FirstOrDefault(x => x.Id == CedolinitipiCorrente.Id);

                // A missing row is ignored, so deleting an unknown Id does nothing.
                if (disponibile != null)
                {
                    ctX.Remove(disponibile);
                    GestioneDB.Salvadati(ctX);
                }
            }
        }

        #endregion
    }
}
