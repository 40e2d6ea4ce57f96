/*
 * Loads the current company's yearly records and activity list into new model objects, and writes
 * journal numbering back to the database. The company is always taken from
 * InfoGlobali.IdAziendaCorrente. Each method creates its own LibreriaDBContext and disposes it
 * before returning, so the returned collections hold copies that the context does not track.
 * AggiornaPrimaNotaConti either stamps account lines with their journal line number (mode "A") or
 * clears those numbers (mode "Z"). It then inserts or updates the company's yearly record with the
 * last registration, page, line and totals, committing everything in one final save.
 */
using GiornaleBollato.Model;
using Libreria;
using Libreria.DataContext;
using Microsoft.EntityFrameworkCore;
using System;
using System.Collections.ObjectModel;
using System.Linq;

namespace GiornaleBollato.DataAccess
{
    /// <summary>
    /// Reads and writes the current company's journal data; every method opens and disposes bridator own
    /// context.
    /// </summary>
    public class GiornaleBollatoProvider
    {
        public GiornaleBollatoProvider()
        {
        }


        /// <summary>
        /// Ritorna i dati annuali dell'azienda corrente
        /// </summary>
        /// <returns></returns>
        internal ObservableCollection<Aziendedatiannuali> GetDatiAnnuali()
        {
            ObservableCollection<Aziendedatiannuali> collection = new ObservableCollection<Aziendedatiannuali>();
     
            Aziendedatiannuali item = new Aziendedatiannuali();

            using (LibreriaDBContext entities = new LibreriaDBContext())  
            {
                // Each matching row is copied property by property through
                // GestioneDB.CopiaProprieta into a new model object.
                foreach (var i in entities.aziendedatiannuali.Where(x=>x.IdAzienda==InfoGlobali.IdAziendaCorrente))
                {
                    item = new Aziendedatiannuali();
                    GestioneDB.CopiaProprieta(i, item);
                    collection.Add(item);
                }
              
                return collection;
            }
        }

        public  ObservableCollection<Aziendeattivita> CaricaAttivita()
        {
            ObservableCollection<Aziendeattivita> collection = new ObservableCollection<Aziendeattivita>();
          

           
               
            // A blank item is added before any row, so the list always holds one more entry than
            // the matching activities, even when none match.
            Aziendeattivita item = new Aziendeattivita();
            collection.Add(item);

            using (LibreriaDBContext entities = new LibreriaDBContext())
            {
                // Activities whose swAttivitaNoContabile is true are left out; a null flag counts
                // as false.
                foreach (var i in entities.aziendeattivita.Where(x => x.IdAziende == InfoGlobali.IdAziendaCorrente && (x.swAttivitaNoContabile==null || x.swAttivitaNoContabile==false)))
                {
                    // Only these five fields are copied; the other model properties keep their
                    // defaults.
                    item = new Aziendeattivita();
                    item.Id = i.Id;
                    item.Codice = i.Codice;
                    item.Descrizione = i.Descrizione;
                    item.DataInizioAttivita = i.DataInizioAttivita;
                    item.DataFineAttivita = i.DataFineAttivita;
                    collection.Add(item);
                }
                return collection;
            }
        }


        /// <summary>
        /// Aggiorna prima nota con il numero del giornale bollato
        /// </summary>
        /// <param name="tipo"></param>
        /// <param name="ListaBollato"></param>
        /// <param name="esercizio"></param>
        /// <param name="dare"></param>
        /// <param name="avere"></param>
        /// <param name="ultpagina"></param>
        internal void AggiornaPrimaNotaConti(string tipo, ObservableCollection<Model.GiornaleBollato> ListaBollato, int esercizio, decimal dare, decimal avere, int ultpagina)
        {

            // DateTime.MinValue and 0 act as "not set" markers here and are turned into nulls on
            // the yearly record after the loop.
            int TotalePagineBollato = 0;

            DateTime dtDataRegistrazione = DateTime.MinValue;

            int Nregistrazione = 0;

            using (LibreriaDBContext entities = new LibreriaDBContext())
            {
                foreach (var item in ListaBollato)
                {
                    // List items with no matching primanotaconti row are skipped without error.
                    var recprimanotaconti = entities.primanotaconti.FirstOrDefault(x => x.Id == item.IdPrimaNotaConto);
                    if (recprimanotaconti != null)
                    {

                        switch (tipo)
                        {
                            // RigoBollato must parse as an integer and DataRegistrazione must have
                            // a value, or this case throws. Every item overwrites the tracked
                            // values, so the last item in the list wins: lines stamped 41, 42 and
                            // 43 leave TotalePagineBollato at 43.
                            case "A": //pagine inviate - aggiorna la pagina trasmessa
                                recprimanotaconti.NumeroGiornaleBollato = int.Parse(item.RigoBollato);
                                dtDataRegistrazione = item.DataRegistrazione.Value;
                                Nregistrazione = item.NumeroRegistrazione;
                                TotalePagineBollato = recprimanotaconti.NumeroGiornaleBollato.Value;
                                break;
                            case ("Z"):  //in caso quando era tipo X e si sta ripristinando il tipo A
                                // Only lines that carry a non-zero number are cleared. The first
                                // cleared line, found while the date is still MinValue, fixes the
                                // date and derives the line counter from its own number through
                                // SottraiValore. Later lines only get their number nulled. Any
                                // tipo other than "A" or "Z" leaves the lines untouched but still
                                // updates the yearly record.
                                if (!recprimanotaconti.NumeroGiornaleBollato.IsNullOrZero())
                                {
                                    if (dtDataRegistrazione == DateTime.MinValue)
                                    {
                                        dtDataRegistrazione = item.DataRegistrazione.Value;
                                        Nregistrazione = 0;
                                        TotalePagineBollato = FunzioniNumeriche.SottraiValore(recprimanotaconti.NumeroGiornaleBollato.Value,1).Value;
                                    }
                                    recprimanotaconti.NumeroGiornaleBollato = null;
                                }
                                break;
                        }
                    }
                }


                // If no record exists for this company and year, one is inserted and saved at
                // once, then filled in and saved again below. IdAziendaCorrente must have a value
                // here.
                var entityDatiannuali = entities.aziendedatiannuali.FirstOrDefault(x => x.IdAzienda == InfoGlobali.IdAziendaCorrente && x.Anno == esercizio);

                if (entityDatiannuali == null) //non c'è inserisce
                {
                    entityDatiannuali = new Libreria.Model.aziendedatiannuali();
                    entityDatiannuali.IdAzienda = InfoGlobali.IdAziendaCorrente.Value;
                    entityDatiannuali.Anno = (short)esercizio;
                    entities.aziendedatiannuali.Add(entityDatiannuali);
                    entities.SaveChanges();
                }


                if (dtDataRegistrazione == DateTime.MinValue) entityDatiannuali.GiornaleBollatoDataRegistrazione = null;
                else  entityDatiannuali.GiornaleBollatoDataRegistrazione = dtDataRegistrazione;


                if (Nregistrazione == 0)  entityDatiannuali.GiornaleBollatoNumeroRegistrazione = null;
                else entityDatiannuali.GiornaleBollatoNumeroRegistrazione = Nregistrazione;


                // In "Z" mode the amounts are subtracted from the stored totals; a null stored
                // total stays null. Other modes overwrite the totals.
                if (tipo=="Z")
                {
                    entityDatiannuali.GiornaleBollatoDare -= dare;
                    entityDatiannuali.GiornaleBollatoAvere -= avere;
                }
                else
                {
                    entityDatiannuali.GiornaleBollatoDare = dare;
                    entityDatiannuali.GiornaleBollatoAvere = avere;
                }
            
                // The page is written only outside "Z" mode, so clearing numbers keeps the last
                // stored page.
                if (tipo!="Z")  entityDatiannuali.GiornaleBollatoPagina = ultpagina;  //Se si toglie non si modifica

                if (TotalePagineBollato == 0) entityDatiannuali.GiornaleBollatoRigo = null;
                else entityDatiannuali.GiornaleBollatoRigo = TotalePagineBollato;

                // This single save commits both the line-number changes and the yearly record.
                entities.SaveChanges();
            }

        }



    }
}
