using System;
using System.Collections.ObjectModel;
using System.Linq;
using Libreria.DataContext;
using Libreria.Model;
using Libreria;

namespace Dmag.DataAccess
{
    public partial class DmagProvider
    {
        //Prende i cedolini e li carica nel model Dmag.Model.Cedolini
        private ObservableCollection<Dmag.Model.Cedolini> GetCaricaCedolini(int idrapportolavorovarianti, int meseinizio, int mesefine)
        {
            // Builds a detached collection of payslip models for one employment variant,
            // restricted to competence months between meseinizio and mesefine inclusive; the
            // result is empty when no payslip matches.
            ObservableCollection<Dmag.Model.Cedolini> CollectionCedolini = new ObservableCollection<Model.Cedolini>();
            using (LibreriaDBContext contesto = new LibreriaDBContext())
            {
                // The whole projection, totals and child rows included, is translated into a
                // single query, so every field used below must be mappable by Entity Framework;
                // the totals sum all footer rows of the payslip.
                var cedolini = contesto.cedolini.Where(c => c.IdRapportoLavoroVarianti == idrapportolavorovarianti && c.cedolinitipi.MeseCompetenza >= meseinizio && c.cedolinitipi.MeseCompetenza <= mesefine)
                                       .Select(c => new
                                       {
                                           MeseCompetenza = c.cedolinitipi.MeseCompetenza,
                                           GiorniAnf = c.GiorniAnf,
                                           GiorniLavorati = c.GiorniLavorati,
                                           OreLavorate = c.OreLavorate,
                                           GiorniRetribuiti = c.GiorniRetribuiti,
                                           RetribuzioneTeorica = c.RetribuzioneTeorica,
                                           NMC = c.rapportilavorovarianti.contratti.NumeroMensilita,
                                           TipoContribuzione = c.rapportilavorovarianti.qualifiche.TipoContribuzione,
                                           DAComuneLavoro = c.rapportilavorovarianti.aziendeattivita.DAComuneLavoro,
                                           ImponibilprineVane = c.cedolinipiede.Sum(z => z.ImponibilprineVane),
                                           PercentualePartTime = (int)c.PercentualePartTime,
                                           AnfCorrente = c.cedolinipiede.Sum(z => z.AnfCorrente),
                                           AnfArretrati = c.cedolinipiede.Sum(z => z.AnfArretrati),
                                           EntiBilateraliContributiAzienda = c.cedolinipiede.Sum(z => z.EntiBilateraliContributiAzienda),
                                           ContributoSolidarietaPrevCompl = c.cedolinipiede.Sum(z => z.ContributoSolidarietaPrevCompl),
                                           AccantonamentoTFRPrevCompl = c.cedolinipiede.Sum(z => z.AccantonamentoTfrFondo),
                                           ContributoIVSTFRPrevCompl = c.cedolinipiede.Sum(z => z.ContributoIvsTfrFondo),
                                           AliquotaRiduzioneL1902015 = c.cedolinipiede.Sum(z => z.AliquotaRiduzioneL1902015),
                                           Cedolinieventicalcoli = c.cedolinieventicalcoli.Select(z => new
                                           {
                                               DataInizio = z.cedolinieventi.DataInizio,
                                               DataFine = z.cedolinieventi.DataFine,
                                               Tipo = z.cedolinieventi.Tipo,
                                               AssenzaLavoro = z.AssenzaLavoro,
                                               ImportoIndennita = z.ImportoIndennita,
                                               ImportoIntegrazione = z.ImportoIntegrazione,
                                               DifferenzeAccredito = z.DifferenzeAccredito
                                           }),
                                           CedoliniDmag = c.cedolinidmag.Select(z => new
                                           {
                                               Comune = z.Comune,
                                               GiorniLavorati = z.GiorniLavorati,
                                               OreLavorate = z.OreLavorate,
                                               Retribuzione = z.Retribuzione,
                                               IdAziendeEntiReferenteUnico = z.IdAziendeEntiReferenteUnico,
                                               CodiceFiscale = z.aziendeentireferenteunico.CodiceFiscale,
                                               Cida = z.aziendeentireferenteunico == null ? 0 : z.aziendeentireferenteunico.Cida
                                           })
                                       });
                // Enumerating runs the query while the context is still open; moving the loop
                // after the using block would fail because the context would already be disposed.
                foreach (var c in cedolini)
                {
                    var cedolino = new Dmag.Model.Cedolini();
                    // Copies the values of the anonymous projection onto the model, so the
                    // projected names must match the model's properties for a value to carry over.
                    Libreria.GestioneDB.CopiaProprieta(c, cedolino);
                    // A missing worked-days value is turned into zero so later calculations on the
                    // payslip see a number.
                    if (cedolino.GiorniLavorati == null) cedolino.GiorniLavorati = 0;
                    // MeseCompetenza is read as a yyyymm number, so the first four digits give the
                    // year and the next two the month, e.g. 202403 gives Anno 2024 and Mese 3; a
                    // value with fewer than six digits makes Substring throw.
                    cedolino.Anno = Convert.ToInt32(c.MeseCompetenza.ToString().Substring(0,4));
                    cedolino.Mese = Convert.ToInt32(c.MeseCompetenza.ToString().Substring(4, 2));
                    cedolino.Cedolinieventicalcoli = new ObservableCollection<Model.Cedolinieventicalcoli>();
                    cedolino.CedoliniDmag = new ObservableCollection<Model.CedoliniDmag>();
                    // The TFR set aside for the pension fund is stored net of the IVS contribution
                    // on that TFR.
                    cedolino.AccantonamentoTfrFP = FunzioniNumeriche.SottraiValore(c.AccantonamentoTFRPrevCompl, c.ContributoIVSTFRPrevCompl);
                    //Prendo solo gli eventi di salario mensile, indennità e dovuto. Tutto il resto non lo uso
                    foreach (var e in c.Cedolinieventicalcoli)
                    {
                        if (e.Tipo == "M" || e.Tipo == "I" || e.Tipo == "D") 
                        {
                            var evento = new Dmag.Model.Cedolinieventicalcoli();
                            Libreria.GestioneDB.CopiaProprieta(e,evento);
                            cedolino.Cedolinieventicalcoli.Add(evento);
                        }
                    }
                    foreach (var q in c.CedoliniDmag)
                    {
                        //Passo le righe di dmag, di solito è una riga INPS per cedolino, tranne nel caso si utilizzasse il secondo INPS ex WinF24.
                        //La preferenza è quella di cambiare l'id_aziendeenti_referente
                        var rigadmag = new Dmag.Model.CedoliniDmag();
                        // Each declaration row is copied as it is; Cida is already zero in the
                        // query when the row has no linked referent.
                        Libreria.GestioneDB.CopiaProprieta(q, rigadmag);
                        cedolino.CedoliniDmag.Add(rigadmag);
                    }
                    CollectionCedolini.Add(cedolino);
                }
            }
            // The returned models hold no link to the context, which has been disposed by now.
            return CollectionCedolini; 
        }

        
    }
}
