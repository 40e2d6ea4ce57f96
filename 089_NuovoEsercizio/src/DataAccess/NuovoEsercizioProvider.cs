/*
 * Opens a new fiscal year for a range of companies. For each accounting activity that has a
 * previous-year data row and no new-year row, it adds a new-year row copied from the previous one,
 * with the opening, closing and first-year flags cleared. All inserts are saved together on a
 * first context. Then, only if at least one row was added, a second context sets the current year
 * of every company loaded in the range to the new year. The company ids pass from the first step
 * to the second through a fixed-size array.
 */
using Libreria.DataContext;
using Libreria.Model;
using System.Linq;
namespace NuovoEsercizio.DataAccess
{
    public class NuovoEsercizioProvider
    {
        public NuovoEsercizioProvider()
        {

        }
        /// <summary>
        /// Both range bounds are inclusive; if the initial code is greater than the final one, no
        /// company is loaded and nothing changes.
        /// </summary>
        internal void CreaNuovoEsercizio(int aziendainiziale, int AziendaFinale, int NuovoEsercizio)
        {
            // Ids are stored from index 1 on and slot 0 stays unused. A zero marks the end of the
            // list, so the update loop stops at the first unused slot. At most 9998 companies fit.
            int[] dati = new int[9999];
            // Set only when a row is added; if every activity already has a new-year row, no
            // company's current year is changed.
            bool aggiornato = false;
            LibreriaDBContext DNROC = new();
            try
            {
                // Loads each company in the code range with bridator accounting activities (those whose
                // non-accounting flag is null or false) and only the yearly rows for the previous
                // year and the new year. A row for the new year is the marker that the activity is
                // already open.
                var aziende = DNROC.aziende.Where(Tazienda => Tazienda.Codice >= aziendainiziale && Tazienda.Codice <= AziendaFinale)
                                                .Select(Tazienda => new
                                                {
                                                    azienda = Tazienda,
                                                    lattivita = DNROC.aziendeattivita.Where(Tattivita => Tattivita.IdAziende == Tazienda.Id)
                                                   .Where(Tattivita => Tattivita.swAttivitaNoContabile == null || Tattivita.swAttivitaNoContabile == false)
                                                   .Select(Tattivita => new
                                                   {
                                                       attivita = Tattivita,
                                                       ldatiannuali = DNROC.aziendeattivitadatiannuali.Where(Tdatiannuali => Tdatiannuali.IdAttivita == Tattivita.Id)
                                                       .Where(Tdatiannuali => (Tdatiannuali.Anno == NuovoEsercizio - 1) || (Tdatiannuali.Anno == NuovoEsercizio))
                                                       .ToList()
                                                   }).ToList()
                                                }).ToList();
                // Starts at 1 to match the index the update loop reads first.
                int j = 1;
                foreach (var v in aziende)
                {
                    // Every loaded company is recorded, including ones with no activities or no
                    // added rows, so all of them move to the new year once any row was added.
                    dati[j] = v.azienda.Id;
                    j++;
                    foreach (var v1 in v.lattivita)
                    {
                        foreach (aziendeattivitadatiannuali v2 in v1.ldatiannuali)
                        {
                            // Only the previous and new years are loaded, so this branch copies
                            // from the previous-year row. Example: with NuovoEsercizio = 2025, a
                            // 2024 row is copied only when no 2025 row exists.
                            if (v2.Anno != NuovoEsercizio)
                            {
                                // The check runs against the rows loaded before any insert, not
                                // against the rows added in this loop.
                                if (v1.ldatiannuali.Where(x => x.Anno == NuovoEsercizio).FirstOrDefault() == null)
                                {
                                    aziendeattivitadatiannuali att = new();
                                    att.IdAttivita = v2.IdAttivita;
                                    att.Anno = NuovoEsercizio;
                                    att.RegimeIVA = v2.RegimeIVA;
                                    att.RegimeContabile = v2.RegimeContabile;
                                    att.RegimeAgrario = v2.RegimeAgrario;
                                    att.swVentilazione = v2.swVentilazione;
                                    att.ForfetizzazioneIVA = v2.ForfetizzazioneIVA;
                                    att.ProRata = v2.ProRata;
                                    att.VersamentoIVTrimestre = v2.VersamentoIVTrimestre;
                                    att.swIvaSospensione = v2.swIvaSospensione;
                                    att.PlafonAnnuo = v2.PlafonAnnuo;
                                    att.TipoInvioTelematico = v2.TipoInvioTelematico;
                                    att.ModelloIvaAnnuale = v2.ModelloIvaAnnuale;
                                    att.ModelloRedditi = v2.ModelloRedditi;
                                    // The new year starts neither opened nor closed, whatever the
                                    // state of the previous year.
                                    att.AperturaEffettuata = false;
                                    att.ChiusuraEffettuata = false;
                                    att.AliquotaIRAP = v2.AliquotaIRAP;
                                    att.IntraPeriodoAcquisti = v2.IntraPeriodoAcquisti;
                                    att.IntraPeriodoVendite = v2.IntraPeriodoVendite;
                                    att.IdAnagraficaObbligato = v2.IdAnagraficaObbligato;
                                    att.IdAnagraficaDelegato = v2.IdAnagraficaDelegato;
                                    att.PeriodicitaIva = v2.PeriodicitaIva;
                                    att.ContabilitaPressoTerzi = v2.ContabilitaPressoTerzi;
                                    // The first-year flags are cleared rather than copied, because
                                    // the new row does not start a first year.
                                    att.PrimoAnnoContabilitaPressoTerzi = false;
                                    att.IntraPrimoAnno = false;
                                    att.IntraCessazioneVariazioneAttivita = v2.IntraCessazioneVariazioneAttivita;
                                    att.IntraValoreAnnuoArrivi = v2.IntraValoreAnnuoArrivi;
                                    att.IntraValoreAnnuoSpedizioni = v2.IntraValoreAnnuoSpedizioni;
                                    att.IntraSezioneDogana = v2.IntraSezioneDogana;
                                    att.AttivitaBollato = v2.AttivitaBollato;
                                    att.TipoCalcoloPlafond = v2.TipoCalcoloPlafond;
                                    att.FERegimeFiscale = v2.FERegimeFiscale;
                                    DNROC.aziendeattivitadatiannuali.Add(att);
                                    aggiornato = true;
                                }
                            }
                        }

                    }
                }
                // All new rows are written in a single save before the context is released.
                DNROC.SaveChanges();

            }
            finally
            {
                // The context is disposed before the update step, which opens bridator own context.
                if (DNROC != null) DNROC.Dispose();
            }
            if (aggiornato)
            {
                using LibreriaDBContext EC = new();
                int i = 1;
                // The loop depends on every stored id being non-zero.
                while (dati[i] != 0)
                {
                    int id = dati[i];
                    // First throws if the company no longer exists, so that company and all later
                    // ones are not updated.
                    aziende tazienda = EC.aziende.First(x => x.Id == id);
                    tazienda.EsercizioCorrente = NuovoEsercizio;
                    i++;
                }
                // This save is separate from the insert save, so if it fails, the rows added
                // earlier stay in place.
                EC.SaveChanges();
            }

        }

    }


}
