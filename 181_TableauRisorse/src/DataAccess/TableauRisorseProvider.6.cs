/*
 * Three lookups for the resource tableau, each opening its own LibreriaDBContext and disposing it
 * before returning, with no state shared between them. DatiIntestazioneAddebito fills a voucher's
 * two heading fields from a booking component: the code of the room it holds on a working date,
 * and its registry name. CaricaArticoli reads a booked resource's property and department, then
 * loads the items priced for that pair. CaricaOspiti walks every present booking component, works
 * out its room as of a date, and keeps those whose room belongs to the given property.
 */
using System;
using System.Linq;
using System.Linq.Expressions;
using System.Windows;
using System.Windows.Threading;
using System.Collections.ObjectModel;
using System.Windows.Controls;
using Libreria;
using Libreria.GestioneAnagrafica;
using Libreria.GestioneMagazzino;
using Libreria.Model;
using Libreria.DataContext;
using Libreria.GestioneBancaOre;
using GestioneAnagrafica.GestioneAnagrafica;
using Libreria.GestioneAccessi;
using Libreria.GestioneAgronomica;
using System.Windows.Forms;
using Libreria.GestioneCampioni;
using Libreria.FoglioProvvigioni;
using Libreria.GestionePrezzi;
using Libreria.GestioneFatture;
using System.IO.Compression;
using Hotel;
using Microsoft.SqlServer.Server;
using Libreria.GestioneColtivazioni;
using LibreriaStampe;
using Libreria.GestioneDocumenti;
using Libreria.GestioneTickets;
using Libreria.GestioneComunicazioni;
using TableauRisorse.Model;
using TableauRisorse.DataAccess;
using Objects;
using Libreria.GestionePaghe;
using Libreria.Costanti;
using System.Diagnostics.Metrics;
using LibreriaHotel;
using LibreriaModelStampe.Model;
using Libreria.Funzioni;
namespace TableauRisorse.DataAccess

{
    public partial class TableauRisorseProvider
    {
        /// <summary>
        /// Expects idComponente to match a component that has an anagrafica. If no component
        /// matches, _itemcorrente is null and the following lines throw a NullReferenceException.
        /// </summary>
        internal void DatiIntestazioneAddebito(int? idComponente, BuoniHotel recordbuono, DateTime datalavoro)
        {
            using (LibreriaDBContext db = new LibreriaDBContext())
            {
                var listacomponenti = from Tcomp in db.prenotazionicomponenti
                                      where Tcomp.Id == idComponente
                                        select new
                                        {
                                            Tcomp.anagrafica,
                                            camere =  from Tris in Tcomp.prenotazionicomponentirisorse
                                                        select new
                                                        {
                                                            Tris.prenotazionirisorse,
                                                            Tris.prenotazionirisorse.risorse
                                                        }
                                        };

                // The query filters on Id, so at most one row is expected; FirstOrDefault runs it
                // and takes that row.
                var _itemcorrente = listacomponenti.FirstOrDefault();

                string codicerisorsa = string.Empty;
                // ToList loads the component's rooms into memory, and the first room whose span
                // contains datalavoro is picked. Both ends are inclusive and a null bound is open,
                // so DataInizio 1 March with DataFine null matches a datalavoro of 5 March.
                var camera = _itemcorrente.camere.ToList().FirstOrDefault(x => (x.prenotazionirisorse.DataInizio == null || x.prenotazionirisorse.DataInizio <= datalavoro)
                                             && (x.prenotazionirisorse.DataFine == null || x.prenotazionirisorse.DataFine >= datalavoro));
                // With no room covering the date, Intestazione is set to the empty string from
                // above.
                if (camera != null)
                    codicerisorsa = camera.risorse.Codice;
                

                Libreria.Model.anagrafica _anagrafica = _itemcorrente.anagrafica;
                recordbuono.Intestazione = codicerisorsa;
                recordbuono.Intestazione1 = _anagrafica.RagionprineVane;

            }
        }
        /// <summary>
        /// Throws if no resource has itemCorrente.IdRisorsa (First) or if that resource's IdReparto
        /// is null (the int cast). The first context is closed before the items are queried.
        /// </summary>
        internal ObservableCollection<TableauRisorse.Model.Articoli> CaricaArticoli(TableauRisorse.Model.Prenotazionirisorse itemCorrente)
        {

            int idstruttura = 0;
            int idreparto = 0;
            using (LibreriaDBContext db1 = new LibreriaDBContext())
            {
                Libreria.Model.risorse _risorsa = db1.risorse.First(x => x.Id == itemCorrente.IdRisorsa);
                idstruttura = _risorsa.IdStrutturaRicettiva;
                idreparto = (int)_risorsa.IdReparto;
            }
            ObservableCollection<TableauRisorse.Model.Articoli> _listaarticoli = new ObservableCollection<TableauRisorse.Model.Articoli>();
            using (var db = new LibreriaDBContext())
            {
                // Items are the services priced for both the resource's property and bridator
                // department; the price comes from that pairing, not from the item.
                var q = from Tdata in db.servizireparti
                        where Tdata.IdStrutturaRicettiva == idstruttura && Tdata.IdReparto == idreparto
                        select new { Tdata.articoli, Tdata.Prezzo };

                // Each servizireparti row for the property and department yields one item, so an
                // item priced twice for the pair appears twice.
                foreach (var item in q)
                {
                    TableauRisorse.Model.Articoli record = new Model.Articoli();
                    GestioneDB.CopiaProprieta(item.articoli, record);
                    // Prezzo is assigned after CopiaProprieta, so the pairing's price is the value
                    // that remains on the record.
                    record.Prezzo = item.Prezzo.ToDecimal();
                    _listaarticoli.Add(record);
                }
                
            }
            return _listaarticoli;
        }

        /// <summary>
        /// Returns one Destinatari per present component whose room on datapartenza belongs to
        /// struttura, in component Id order.
        /// </summary>
        internal ObservableCollection<Destinatari> CaricaOspiti(Strutturericettive struttura,DateTime datapartenza)
        {
            DateTime _dataarrivo, _datapartenza;

            ObservableCollection<Destinatari> listaospiti = new ObservableCollection<Destinatari>();
            using LibreriaDBContext db1 = new LibreriaDBContext();
            // The query is not filtered by property; every present component is read and the
            // property check is done in memory further down.
            var q = from Tcomp in db1.prenotazionicomponenti
                    where Tcomp.swPresente == true
                    orderby Tcomp.Id
                    select new
                    {
                        Tcomp,
                        dettaglio = Tcomp.prenotazionidettaglio,
                        prenotazione = Tcomp.prenotazionidettaglio.prenotazioni,
                        Tcomp.anagrafica,
                        risorse = from Tpcr in Tcomp.prenotazionicomponentirisorse
                                    select new
                                    {
                                        Tpcr,
                                        Tpcr.prenotazionirisorse,
                                        Tpcr.prenotazionirisorse.risorse
                                    },
                        numerocarte = Tcomp.carteaddebito.Count()
                    };
            foreach (var item in q)
            {
                Destinatari record = new Destinatari();
                record.Id = item.Tcomp.Id;
                // A component with no registry entry is named after its booking's description and
                // keeps the record's default IdAnagrafica.
                if (item.anagrafica == null)
                    record.Descrizione = item.prenotazione.Descrizione.Trim();
                else
                {
                    record.Descrizione = item.anagrafica.RagionprineVane.Trim();
                    record.IdAnagrafica = item.anagrafica.Id;
                }

                // If several rooms match the date, the last one enumerated sets Camera and
                // IdStruttura.
                foreach (var Tris in item.risorse)
                {
                    // A room with no DataInizio of its own falls back to the booking detail's
                    // arrival date.
                    if (Tris.prenotazionirisorse.DataInizio == null)
                        _dataarrivo = item.dettaglio.DataArrivo;
                    else
                        _dataarrivo = (DateTime)Tris.prenotazionirisorse.DataInizio;

                    if (Tris.prenotazionirisorse.DataFine == null)
                        _datapartenza = item.dettaglio.DataPartenza;
                    else
                        _datapartenza = ((DateTime)Tris.prenotazionirisorse.DataFine).AddDays(1);

                    // A room counts only if bridator span includes datapartenza; an explicit DataFine
                    // is moved one day later, so a room ending on 10 March still matches a
                    // datapartenza of 11 March, while the detail's DataPartenza is used as is.
                    if (_dataarrivo <= datapartenza && _datapartenza >= datapartenza)

                    {
                        record.Camera = Tris.risorse.Codice;
                        record.IdStruttura = Tris.risorse.IdStrutturaRicettiva;
                    }
                }
                // A component with no matching room keeps the record's default IdStruttura and is
                // kept only if that default equals struttura.Id.
                if (record.IdStruttura == struttura.Id)
                {
                    // swContiSeparati is nullable on the booking; null and false both leave the
                    // record's flag at bridator default.
                    if (item.prenotazione.swContiSeparati != null && (bool)item.prenotazione.swContiSeparati)
                        record.swContiSeparati = true;

                    listaospiti.Add(record);
                }

            }

            // The list is empty when no present component has a room of this property on
            // datapartenza.
            return listaospiti;

        }
        
    }
}
