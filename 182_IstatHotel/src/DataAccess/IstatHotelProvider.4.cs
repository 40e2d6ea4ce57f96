/*
 * Builds monthly guest statistics for one accommodation structure and keeps them in a shared
 * in-memory list that the other methods read. CaricaDatiRicestat fills in missing residence codes
 * from each guest's legal comune and saves them. It then reloads the components departing in the
 * month and groups them by a code taken from the comune list. Each group counts presences and can
 * also hold per-guest detail rows. ListaStranieri and ListaItaliani split that list by code
 * length, so CaricaDatiRicestat must run first. CaricaStrutture separately loads structures with
 * their company, activity and seat details.
 */
#pragma warning disable CS8625
#pragma warning disable CS8629
#pragma warning disable CS8600
#pragma warning disable CS8602
#pragma warning disable CS8601
using System;
using System.Linq;
using System.Collections.ObjectModel;
using LibreriaWS.Controller;
using LibreriaWS.Model;
using System.Windows;
using System.Linq.Expressions;
using Microsoft.EntityFrameworkCore;
using Libreria.DataContext;
using GestioneAnagrafica.Model;
using GestioneAnagrafica.DataAccess;

namespace IstatHotel.DataAccess
{
    public partial class IstatHotelProvider
    {
        /// <summary>
        /// Shared state for this provider: CaricaDatiRicestat rebuilds it and ListaStranieri,
        /// ListaItaliani and ListaDatiIstat read it.
        /// </summary>
        ObservableCollection<IstatHotel.Model.DatiIstat> listadatiistat = new ObservableCollection<Model.DatiIstat>();


        public void CaricaDatiRicestat(int idstruttura, int mese, int anno, bool swdettaglio)
        {
            // DataInizio is the first day of the month. Adding one month and subtracting one day
            // gives the last day, so a 30-day month ends on day 30.
            DateTime DataInizio = new DateTime(anno, mese, 1);
            DateTime DataFine = DataInizio.AddMonths(1).AddDays(-1);
            // Cleared so that repeated calls do not add to groups from an earlier month or
            // structure.
            listadatiistat.Clear();

            using (var dami = new LibreriaDBContext())
            {
                // Selects components whose stay departs within the month and whose first scheda
                // belongs to the structure. Only those with no residence code yet are selected, so
                // they can be backfilled.
                var RisultatoComponenti = dami.prenotazionicomponenti.Include("anagrafica").Include("prenotazionidettaglio").Include("schedeps").Where(x => x.prenotazionidettaglio.DataPartenza <= DataFine && x.prenotazionidettaglio.DataPartenza >= DataInizio && x.schedeps.Count() != 0 && x.schedeps.FirstOrDefault().IdStrutturaRicettiva == idstruttura && x.CodiceResidenzaIstat == null);
                foreach (var item in RisultatoComponenti)
                {
                    item.CodiceResidenzaIstat = item.anagrafica.ComuneLegale;
                }
                // Saving before the next query is required: the backfilled codes must be stored so
                // the not-null filter below picks these rows up.
                dami.SaveChanges();


                // Same month and structure filter as above, but limited to components that now
                // have a residence code.
                var RisultatoComponentiC = dami.prenotazionicomponenti.Where(x => x.prenotazionidettaglio.DataPartenza <= DataFine && x.prenotazionidettaglio.DataPartenza >= DataInizio && x.schedeps.Count() != 0 && x.schedeps.FirstOrDefault().IdStrutturaRicettiva == idstruttura && x.CodiceResidenzaIstat != null);
                // The projection runs in the query. Codes are upper-cased so they match
                // CodiceCatastale. NumeroSchedina becomes 0 when there is no scheda, and Camera
                // becomes null when no room resource is linked.
                var raggruppati = new ObservableCollection<IstatHotel.Model.DatiQuery>(RisultatoComponentiC.Select(Tcomp => new IstatHotel.Model.DatiQuery()
                {
                    CodiceResidenzaIstat = Tcomp.CodiceResidenzaIstat.ToUpper(),
                    DataArrivo = Tcomp.prenotazionidettaglio.DataArrivo,
                    DataPartenza = Tcomp.prenotazionidettaglio.DataPartenza,
                    swPresente = Tcomp.swPresente,
                    Id = Tcomp.Id,
                    NumeroSchedina = Tcomp.schedeps.FirstOrDefault() != null ? Tcomp.schedeps.FirstOrDefault().Progressivo : 0,
                    Camera = Tcomp.prenotazionicomponentirisorse.FirstOrDefault() != null ? Tcomp.prenotazionicomponentirisorse.FirstOrDefault().prenotazionirisorse.risorse.Codice : null,
                    Nome = Tcomp.anagrafica.RagionprineVane,
                    DataNascita = Tcomp.anagrafica.DataNascita,
                    Sesso = Tcomp.anagrafica.Sesso,
                    CodiceComune = Tcomp.anagrafica.ComuneLegale,
                    Cittadinanza = Tcomp.anagrafica.Cittadinanza,
                    IdGruppo = Tcomp.prenotazionidettaglio.prenotazioni.Id,
                    EsenzioneTassa = Tcomp.EsenzioneTassaSoggiorno,
                    DataEsenzioneTassa = Tcomp.DecorrenzaEsenzioneTassaSoggiorno
                }));


                foreach (var item in raggruppati)
                {
                    string codice = item.CodiceResidenzaIstat;
                    // First throws if the residence code is not in ListaComuni, which stops the
                    // whole load.
                    Comuni comuni = RicercaComuneProvider.ListaComuni.First(x => x.CodiceCatastale == codice);
                    // Codes starting with Z are kept as they are. Every other code is replaced by
                    // the comune's CodiceAuto, so several comuni that share a CodiceAuto fall into
                    // one group.
                    if (!codice.StartsWith("Z"))
                    {
                        codice = comuni.CodiceAuto;
                    }
                    // Linear search over the groups built so far. A new group is created the first
                    // time a code appears.
                    var datiist = listadatiistat.FirstOrDefault(x => x.Codice == codice);
                    if (datiist == null)
                    {
                        datiist = new Model.DatiIstat();
                        datiist.Codice = codice;
                        // A 2-character key is described by bridator province. Any other key is
                        // described by the comune or country name.
                        datiist.Descrizione = codice.Length == 2 ? comuni.Provincia : comuni.Descrizione;
                        listadatiistat.Add(datiist);
                    }
                    // Each component adds one presence. Arrivi and Partenze are not changed here.
                    datiist.Presenze++;
                    // Per-guest rows are built only when detail is requested. Otherwise each group
                    // holds only bridator counters.
                    if (swdettaglio)
                    {
                        IstatHotel.Model.DatiIndividualiIstat b = new Model.DatiIndividualiIstat();
                        //CASELLINE PER L'ARRAY
                        b.IdPrenotazioniComponenti = item.Id;


                        b.DataArrivo = item.DataArrivo;
                        b.Camera = item.Camera;
                        b.NumeroSchedina = item.NumeroSchedina;
                        b.Nome = item.Nome;
                        // ComuneoStato is the description of the residence comune, not of the
                        // group key.
                        b.ComuneoStato = comuni.Descrizione;

                        b.DataPartenza = item.DataPartenza;
                        b.DataPartenzaRicestat = item.DataPartenza; //per il file dei dettagli
                        b.DataNascita = item.DataNascita;
                        b.Sesso = item.Sesso;
                        b.LuogoNascita = item.LuogoNascita;
                        b.ProvinciaNascita = item.ProvinciaNascita;
                        b.CodiceComune = item.CodiceComune;
                        b.Cittadinanza = item.Cittadinanza;

                        b.IdGruppo = item.IdGruppo;
                        b.DataEsenzioneTassa = item.DataEsenzioneTassa;
                        b.EsenzioneTassa = item.EsenzioneTassa;
                        
                        //AGGIUNGERE AL GRUPPO
                        datiist.Lista.Add(b);
                    }
                }

            }
        }
        /// <summary>
        /// Builds and returns a new collection on each call. Nothing is kept in provider state.
        /// </summary>
        internal ObservableCollection<Model.Strutturericettive> CaricaStrutture()
        {
            ObservableCollection<IstatHotel.Model.Strutturericettive> listastrutt = new ObservableCollection<Model.Strutturericettive>();


            IstatHotel.Model.Strutturericettive n;
            using (var dami = new LibreriaDBContext())
            {
                foreach (var item in dami.strutturericettive.Include("aziendeattivita").Include("aziende").Include("aziendeattivita.aziendesedi").Include("aziendeattivita.aziendesedi.anagrafica"))
                {
                    n = new Model.Strutturericettive();
                    Libreria.GestioneDB.CopiaProprieta(item, n);
                    if (item.aziende != null)
                        n.CodiceAzienda = item.aziende.Codice;

                    if (item.aziendeattivita != null)
                    {
                        n.CodiceAttivita = item.aziendeattivita.Codice;
                        // The seat lookups below need a non-empty ComuneLegale, because each one
                        // searches ListaComuni by that code.
                        if (item.aziendeattivita.aziendesedi != null && !string.IsNullOrEmpty(item.aziendeattivita.aziendesedi.anagrafica.ComuneLegale))
                        {
                            n.IndirizzoSede = GestioneAnagraficaProvider.GetAnagrafica(item.aziendeattivita.aziendesedi.anagrafica.Id).IndirizzoLegaleCompleto;
                            // The same catastale code is looked up twice, once for the description
                            // and once for CodiceAuto. Either First throws if the code is missing.
                            n.ComuneSede = RicercaComuneProvider.ListaComuni.First(x => x.CodiceCatastale == item.aziendeattivita.aziendesedi.anagrafica.ComuneLegale).Descrizione;
                            n.ProvinciaSede = RicercaComuneProvider.ListaComuni.First(x => x.CodiceCatastale == item.aziendeattivita.aziendesedi.anagrafica.ComuneLegale).CodiceAuto;
                            n.CodiceComuneSede = item.aziendeattivita.aziendesedi.anagrafica.ComuneLegale;
                        }
                    }

                    listastrutt.Add(n);
                }
                
                
            }

            //restituisco la lista
            return listastrutt;
        }

        internal ObservableCollection<IstatHotel.Model.DatiIstat> ListaStranieri()
        {
            // Keeps only groups whose code is exactly 4 characters long and which have at least
            // one non-zero counter, sorted by description. Groups from CaricaDatiRicestat always
            // have Presenze of at least 1, so they always pass the counter check.
            return new ObservableCollection<Model.DatiIstat>(listadatiistat.Where(x => x.Codice.Length == 4 && (x.Arrivi != 0 || x.Partenze != 0 || x.Presenze != 0)).OrderBy(o => o.Descrizione));
        }        
        internal ObservableCollection<IstatHotel.Model.DatiIstat> ListaItaliani()
        {
            // The complement of ListaStranieri by code length, so it also includes the 2-character
            // keys.
            return new ObservableCollection<Model.DatiIstat>(listadatiistat.Where(x => x.Codice.Length != 4 && (x.Arrivi != 0 || x.Partenze != 0 || x.Presenze != 0)).OrderBy(o => o.Descrizione));
        }
        internal ObservableCollection<Model.DatiIstat> ListaDatiIstat()
        {
            // Returns the live shared collection itself, so a later CaricaDatiRicestat clears and
            // refills what callers hold.
            return listadatiistat;
        }
    }
}
