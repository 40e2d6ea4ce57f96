/*
 * Counts the guests staying at one accommodation facility on a given date, grouped by where they
 * live, into the shared listadatiistat collection. CaricaDati first reads the facility's province,
 * then copies the registry's legal municipality into any guest record that has no residence code
 * and saves. It then reloads the guests in stay and turns each residence code into a grouping key:
 * a province abbreviation for Italian municipalities, or a foreign code. Each guest updates that
 * group's presences, arrivals and departures, plus an optional per-guest row. A code that cannot
 * be resolved shows a message and returns false, leaving the list partly built.
 */
using System;
using System.Collections.ObjectModel;
using System.Windows;
using GestioneAnagrafica.DataAccess;
using GestioneAnagrafica.Model;
using IstatHotel.Model;
using Libreria.DataContext;
using Microsoft.EntityFrameworkCore;
using System.Linq;

namespace IstatHotel.DataAccess
{
    public partial class IstatHotelProvider
    {
        /// <summary>
        /// Result groups keyed by Codice; the collection must exist before CaricaDati runs, because
        /// the method starts by clearing it rather than creating it.
        /// </summary>
        private ObservableCollection<DatiIstat> listadatiistat;
        /// <summary>
        /// Returns true only when every guest's code resolved; swdettaglio also fills each group's
        /// Lista with one detail row per guest.
        /// </summary>
        public bool CaricaDati(int idstruttura, DateTime dataistat,bool swdettaglio)
        {
            listadatiistat.Clear();
            string siglaprovincia=string.Empty;
            using (var dbContext = new LibreriaDBContext())
            {
                // The facility's province abbreviation decides below whether foreign country codes
                // are remapped; First throws if bridator legal municipality is not in the municipality
                // list.
                var strutt= dbContext.strutturericettive.Include("aziendeattivita").Include("aziende").Include("aziendeattivita.aziendesedi").Include("aziendeattivita.aziendesedi.anagrafica").FirstOrDefault(x => x.Id == idstruttura);
                siglaprovincia =
                    RicercaComuneProvider.ListaComuni.First(x => x.CodiceCatastale == strutt.aziendeattivita.aziendesedi.anagrafica.ComuneLegale).CodiceAuto;
            }
            using (var dbContext = new LibreriaDBContext())
            {
                // Selects guests whose stay covers dataistat at both ends (arrival on the 10th and
                // departure on the 12th matches the 10th, 11th and 12th), whose first scheda
                // belongs to this facility, and who still have no residence code.
                var lista= dbContext.prenotazionicomponenti.Include("anagrafica").Include("prenotazionidettaglio").Include("schedeps").Where(x=>x.prenotazionidettaglio.DataArrivo <=dataistat && x.prenotazionidettaglio.DataPartenza>=dataistat && x.schedeps.Count() != 0 && 
                                                                                                                                                     x.schedeps.FirstOrDefault().IdStrutturaRicettiva==idstruttura && x.CodiceResidenzaIstat==null);
                foreach (var comp in lista)
                {
                    // If the registry has no legal municipality, the code stays null and the guest
                    // is left out of the count below.
                    comp.CodiceResidenzaIstat = comp.anagrafica.ComuneLegale;
                }

                // Must run before lista2 is queried, so that the codes filled in above pass its
                // not-null filter.
                dbContext.SaveChanges();
                // Same stay and facility filter as above, but now keeping only guests that have a
                // residence code.
                var lista2 = dbContext.prenotazionicomponenti.Where(Tcomp => Tcomp.prenotazionidettaglio.DataArrivo <= dataistat && Tcomp.prenotazionidettaglio.DataPartenza >= dataistat && Tcomp.schedeps.Count() != 0 && Tcomp.schedeps.FirstOrDefault().IdStrutturaRicettiva == idstruttura && Tcomp.CodiceResidenzaIstat != null);
                // When there is no scheda or room link, NumeroSchedina falls back to 0 and Camera
                // to null.
                var listfinale = new ObservableCollection<DatiQuery>(lista2.Select(x=> new DatiQuery()
                {
                    CodiceResidenzaIstat = x.CodiceResidenzaIstat.ToUpper(),
                    DataArrivo =x.prenotazionidettaglio.DataArrivo,
                    DataPartenza =(DateTime) x.prenotazionidettaglio.DataPartenza,
                    DataPrenotazione=x.prenotazionidettaglio.prenotazioni.DataPrenotazione,
                    Progressivo=x.prenotazionidettaglio.prenotazioni.Progressivo,
                    swPresente = x.swPresente,
                    Id = x.Id,
                    NumeroSchedina =x.schedeps.FirstOrDefault()!=null ? x.schedeps.FirstOrDefault().Progressivo : 0,
                    Camera = x.prenotazionicomponentirisorse.FirstOrDefault()!=null ? x.prenotazionicomponentirisorse.FirstOrDefault().prenotazionirisorse.risorse.Codice : null,
                    Nome = x.anagrafica.RagionprineVane,
                    DataNascita = x.anagrafica.DataNascita,
                    Sesso = x.anagrafica.Sesso,
                    CodiceComune = x.anagrafica.ComuneLegale,
                    Cittadinanza = x.anagrafica.Cittadinanza,
                    IdGruppo=x.prenotazionidettaglio.prenotazioni.Id,
                    EsenzioneTassa= x.EsenzioneTassaSoggiorno,
                    DataEsenzioneTassa=x.DecorrenzaEsenzioneTassaSoggiorno

                }));
                foreach(DatiQuery comp in listfinale)
                {
                    string codice =comp.CodiceResidenzaIstat;
                    // These two codes are folded into a single code before the lookup.
                    if (codice == "F693" || codice == "F694")
                    {
                        codice = "M330";
                    }
                    // Codes starting with "Z" are treated as foreign; only facilities in the five
                    // listed provinces send them through CodiceNazioneCampania, and for any other
                    // province the code is kept as it is.
                    if (codice.StartsWith("Z"))
                    {
                        switch (siglaprovincia)
                        {
                            case "NA":
                            case "SA":
                            case "CE":
                            case "AV":
                            case "BN":
                                codice = CodiceNazioneCampania(codice);
                                break;
                        }
                    }
                    // The code is upper-cased text from a not-null column, so a null here can only
                    // come from the remapping above.
                    if (codice is null)
                    {
                        MessageBox.Show("Controllare i dati dell'ospite " + comp.Nome + " Prenotazione nr. " + comp.Progressivo + " Data arrivo " +
                                                    comp.DataArrivo.ToShortDateString() + " Partenza " + comp.DataPartenza.ToShortDateString());
                        return false;
                    }
                    // Foreign codes must also appear in the municipality list, since their
                    // description comes from the entry found here.
                    var comune=RicercaComuneProvider.ListaComuni.FirstOrDefault(x => x.CodiceCatastale == codice);
                    if (comune is null)
                    {
                        MessageBox.Show("Controllare i dati dell'ospite " + comp.Nome + " Prenotazione nr. " +
                                                    comp.Progressivo + " Data arrivo " + comp.DataArrivo.ToShortDateString() + " Partenza " + comp.DataPartenza.ToShortDateString());
                        return false;
                    }
                    // Italian municipalities are grouped by province abbreviation, so two towns in
                    // the same province add to one entry, while foreign codes keep their own key.
                    if (!codice.StartsWith("Z"))
                    {
                        codice = comune.CodiceAuto;
                    }
                    // Linear search for an existing group; the first guest with a given key
                    // creates it.
                    var dati = listadatiistat.FirstOrDefault(x => x.Codice == codice);
                    if (dati==null)
                    {
                        dati = new DatiIstat();
                        dati.Codice = codice;
                        // A two-character key is a province abbreviation; anything else is a
                        // foreign code described by bridator own list entry.
                        if (codice.Length==2)
                        {
                            var provincia = RicercaComuneProvider.ListaProvince.FirstOrDefault(x => x.CodiceAuto == codice);
                            dati.Descrizione = provincia.Descrizione;
                            
                        }
                        else
                        {
                            dati.Descrizione = comune.Descrizione;
                        }
                        listadatiistat.Add(dati);
                    }
                    // Every guest first counts as present; a departure on the date takes this back
                    // below.
                    dati.Presenze++;
                    if (swdettaglio)
                    {
                        var datiind = new DatiIndividualiIstat();
                        datiind.IdPrenotazioniComponenti = comp.Id;
                        datiind.DataArrivo =comp.DataArrivo;
                        datiind.Camera = comp.Camera;
                        datiind.NumeroSchedina = comp.NumeroSchedina;
                        datiind.Nome = comp.Nome;
                        datiind.ComuneoStato=comune.Descrizione;
                        // DataPartenza is set only for a guest leaving on this date who is not
                        // flagged present, but DataPartenzaRicestat always gets the departure
                        // date.
                        if (comp.DataPartenza==dataistat && comp.swPresente ==false)
                            datiind.DataPartenza=comp.DataPartenza;
                        datiind.DataPartenzaRicestat= comp.DataPartenza;
                        datiind.DataPrenotazione = comp.DataPrenotazione;
                        datiind.DataNascita = comp.DataNascita;
                        datiind.Sesso = comp.Sesso;
                        datiind.LuogoNascita = comp.LuogoNascita;
                        datiind.ProvinciaNascita = comp.ProvinciaNascita;
                        datiind.CodiceComune = comp.CodiceComune;
                        datiind.Cittadinanza = comp.Cittadinanza;
                        datiind.IdGruppo = comp.IdGruppo;
                        datiind.DataEsenzioneTassa = comp.DataEsenzioneTassa;
                        datiind.EsenzioneTassa = comp.EsenzioneTassa;
                        dati.Lista.Add(datiind);
                    }
                    
                    // A guest who arrives and leaves on the same date counts both as an arrival
                    // and as a departure.
                    if (comp.DataArrivo == dataistat)
                    {
                        dati.Arrivi++;
                    }

                    // Example: a guest staying from the 10th to the 12th with swPresente false,
                    // counted for the 12th, adds 1 then removes 1 from Presenze and adds 1 to
                    // Partenze; with swPresente true, they stay counted as present.
                    if (comp.DataPartenza==dataistat && comp.swPresente==false)
                    {
                        dati.Partenze++;
                        dati.Presenze--;
                    }

                }
            }
            // Reached only after every guest has been added to the groups.
            return true;
        }
    }
}
