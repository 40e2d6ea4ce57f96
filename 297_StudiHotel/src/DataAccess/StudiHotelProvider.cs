using System;
using System.Collections.ObjectModel;
using System.Linq;
using StudiHotel.Model;
using Libreria;
using Libreria.Model;
using System.Windows;
using System.Data;
using Libreria.DataContext;
using Microsoft.EntityFrameworkCore;

namespace StudiHotel.DataAccess
{
    public class StudiHotelProvider
    {
        ObservableCollection<Model.Strutturericettive> listastrutture;
        public StudiHotelProvider()
        {
            
        }
        internal ObservableCollection<Model.Strutturericettive> CaricaStrutture()
        {
            using (var context = new LibreriaDBContext())
            {
                // The list is rebuilt on every call, with copies taken while the context is still
                // open.
                listastrutture = new ObservableCollection<Model.Strutturericettive>();
                foreach (var struttura in context.strutturericettive.Include("strutturericettivechiusure"))
                {
                    var recordstruttura = new Model.Strutturericettive();
                    GestioneDB.CopiaProprieta(struttura, recordstruttura);
                    recordstruttura.ListaChiusure = new ObservableCollection<Strutturericettivechiusure>();
                    foreach (var chiusure in struttura.strutturericettivechiusure)
                    {
                        var recordchiusure = new Strutturericettivechiusure();
                        GestioneDB.CopiaProprieta(chiusure, recordchiusure);
                        recordstruttura.ListaChiusure.Add(recordchiusure);
                    }
                    listastrutture.Add(recordstruttura);
                }
            }
            return listastrutture;
        }
        public void CaricaPresenzeArrangiamento(int idstruttura, int anno, ref DatiStudi dati, ref ObservableCollection<DatiArrangiamenti> datiarrangiamenti)
        {
            var datainizio = new DateTime(anno,1,1);
            var datafine = new DateTime(anno, 12, 31);
            using (var context = new LibreriaDBContext())
            {
                // The stay must overlap the year: arrival no later than 31 December and departure
                // after 1 January. Only guests with swPresente set and at least one schedeps
                // record are counted, and stays in status CA, CC or EA are left out.
                var listaprenotazioni = context.prenotazionicomponenti.Where(TPComponenti => TPComponenti.prenotazionidettaglio.DataArrivo <= datafine 
                && TPComponenti.prenotazionidettaglio.DataPartenza > datainizio 
                && TPComponenti.prenotazionidettaglio.prenotazioni.IdStrutturaRicettiva == idstruttura
                && TPComponenti.swPresente != null 
                && TPComponenti.prenotazionidettaglio.prenotazioni.Stato !="CA"
                && TPComponenti.prenotazionidettaglio.prenotazioni.Stato != "CC"
                && TPComponenti.prenotazionidettaglio.prenotazioni.Stato != "EA"
                && TPComponenti.schedeps.Count() != 0)
                .Select(TPComponenti => new
                {
                    TPComponenti.prenotazionidettaglio.prenotazioni.Progressivo,
                    TPComponenti.prenotazionidettaglio.DataArrivo,
                    TPComponenti.prenotazionidettaglio.DataPartenza,
                    Addebiti = TPComponenti.prenotazionidettaglio.prenotazioniaddebiti
                    .Where(TAddebiti => TAddebiti.articoli.htlTipoServizio == "A")
                    .OrderByDescending(TAddebiti => TAddebiti.DataInizio)
                    .Select(z => new 
                    { 
                        Addebito = z,
                        IdArticolo = z.articoli.Id,
                        CodiceArticolo = z.articoli.Codice,
                        DescrizArticolo = z.articoli.Descrizione
                    })
                });
                // Each row is one guest, so a shared charge adds bridator nights once for each guest.
                foreach (var itemp in listaprenotazioni)
                {
                    //Chiudiamo la data fine mancante (se presente)
                    var fineperiodo = itemp.DataPartenza.AddDays(-1);
                    // Latest charge first, so each open-ended charge ends the day before the next
                    // one starts. With a stay from 1 to 10 March and open charges starting 1 and 5
                    // March, the 5 March one ends 9 March and the 1 March one ends 4 March.
                    foreach (var itemaddebito in itemp.Addebiti.OrderByDescending(o => o.Addebito.DataInizio))
                    {
                        // Only missing end dates are filled; a charge with bridator own end date keeps
                        // it, but the next earlier charge is still closed off at the day before
                        // this one starts.
                        if (itemaddebito.Addebito.DataFine == null) itemaddebito.Addebito.DataFine = fineperiodo;
                        fineperiodo = itemaddebito.Addebito.DataInizio.AddDays(-1);
                    }
                    //Scorriamo i gg pernottamento e li cumuliamo
                    foreach (var recordaddebito in itemp.Addebiti)
                    {

                        // DataFine is inclusive and each day counts as one night, so a charge from
                        // 5 to 9 March gives 5 nights.
                        for (var presenza = recordaddebito.Addebito.DataInizio;
                            presenza <= recordaddebito.Addebito.DataFine;
                            presenza = presenza.AddDays(1))
                        {
                            // Nights that fall outside the requested year are skipped, so a stay
                            // crossing New Year is split between the two years.
                            if (presenza >= datainizio && presenza <= datafine)
                            {
                                // Counts are added to the caller's collection, one entry per board
                                // article Id. Entries already in it keep growing, so a fresh
                                // collection is needed for a clean count.
                                var itemdati = datiarrangiamenti.FirstOrDefault(x => x.IdArrangiamento == recordaddebito.IdArticolo);
                                if (itemdati == null)
                                {
                                    itemdati = new DatiArrangiamenti();
                                    itemdati.IdArrangiamento = recordaddebito.IdArticolo;
                                    itemdati.Codice = recordaddebito.CodiceArticolo;
                                    itemdati.Descrizione = recordaddebito.DescrizArticolo;
                                    datiarrangiamenti.Add(itemdati);
                                }
                                itemdati.Presenze += 1;
                            }
                        }
                    }
                }
            }
        }
        bool GiornoChiuso(int idstruttura, DateTime giorno)
        {
            bool g = false;
            // CaricaStrutture must have run first. First throws if idstruttura is not in the
            // loaded list.
            var item = listastrutture.First(x => x.Id == idstruttura).ListaChiusure.FirstOrDefault(w => w.DataInizio <= giorno && w.DataFine >= giorno);
            if (item != null) g = true;
            return g;
        }
    }
}
