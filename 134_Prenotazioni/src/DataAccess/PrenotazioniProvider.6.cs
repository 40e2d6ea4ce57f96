/*
 * Reads and writes reservation and till data through a new LibreriaDBContext opened for each call.
 * Rows from Libreria.Model are copied to and from the module's own model types with
 * CopiaProprieta, and several methods then set Id explicitly. AggiornaCassa saves a receipt
 * together with its lines, payments, deposits and VAT rows. ControlloAccontoCassa finds a receipt
 * by its document keys. Some getters hand out collections held in fields of this partial class
 * instead of querying the database.
 */
using Controlli;
using Microsoft.Data.SqlClient;
using Prenotazioni.Model;
using System;
using System.Data;
using System.Linq;
using System.Windows;
using System.Collections.ObjectModel;

namespace Prenotazioni.DataAccess
{
    public partial class PrenotazioniProvider
    {
        /// <summary>
        /// Finds the payment type whose upper-cased description contains "BONUS VACANZA" and
        /// returns a copy of it. If no row matches, it first creates and saves one. When several
        /// rows match, the first one the query returns is used.
        /// </summary>
        internal Tipiincassi GetTipoIncassoBonusVacanza()
        {
            Tipiincassi ti = null;

            using (Libreria.DataContext.LibreriaDBContext dc = new Libreria.DataContext.LibreriaDBContext())
            {
                ti = new Tipiincassi();
                // The match is a case-insensitive substring test, so a description such as
                // "Pagamento bonus vacanza" also matches.
                Libreria.Model.tipiincassi tiacc = dc.tipiincassi.FirstOrDefault(x => x.Descrizione.ToUpper().Contains("BONUS VACANZA"));

                if (tiacc == null)
                {
                    tiacc = new Libreria.Model.tipiincassi();
                    tiacc.Descrizione = "BONUS VACANZA";
                    tiacc.PagamentoRegistratoreCassa = 4;
                    dc.tipiincassi.Add(tiacc);
                    // The row is saved before the copy below, so its generated Id is already set
                    // when it is read at the end.
                    dc.SaveChanges();
                }
                Libreria.GestioneDB.CopiaProprieta<Libreria.Model.tipiincassi, Tipiincassi>(tiacc, ti);
                // Id is set explicitly after the property copy, so the returned object always
                // carries the stored key.
                ti.Id = tiacc.Id;
            }
            return ti;
        }

        /// <summary>
        /// Stores a room-preparation note and returns bridator generated Id. Returns null if the Id is
        /// still 0 after saving.
        /// </summary>
        internal int? AggiungiNotaPreparazioneCamere(String nota)
        {
            int? idnota = null;
            using (Libreria.DataContext.LibreriaDBContext dc = new Libreria.DataContext.LibreriaDBContext())
            {
                Libreria.Model.annotazioni an = new Libreria.Model.annotazioni();
                an.Descrizione = nota;
                an.Modulo = 6;
                an.Tipo = "PC";
                dc.annotazioni.Add(an);
                dc.SaveChanges();
                if (an.Id != 0)
                    idnota = an.Id;
            }
            return idnota;
        }

        /// <summary>
        /// Returns the field's own collection, not a copy. Any change a caller makes is seen by
        /// every later caller, and the same holds for the getters below.
        /// </summary>
        internal ObservableCollection<Tipologierisorse> GetTipologie()
        {
            return listatipologie;
        }

        internal ObservableCollection<Risorse> GetCamere()
        {
            return listacamere;
        }
        internal ObservableCollection<Risorse> GetRisorse()
        {
            return listarisorse;
        }

        internal ObservableCollection<Reparti> GetReparti()
        {
            return listareparti;
        }

        internal ObservableCollection<Servizi> GetServizi()
        {
            return listaservizi;
        }

        internal ObservableCollection<Scontisupplementi> GetSconti()
        {
            return listasconti;
        }

        internal void AggiornaAnagrafica(GestioneAnagrafica.Model.Anagrafica anagrafica)
        {
            // Writes the record through PutAnagrafica and replaces the local Id with the returned
            // one, so a new record gets bridator stored key.
            anagrafica.Id = GestioneAnagrafica.DataAccess.GestioneAnagraficaProvider.PutAnagrafica(anagrafica).Id;
        }

        /// <summary>
        /// Builds a new collection on each call, with every payment type in ascending Descrizione
        /// order and its Id copied across. If the table is empty, the collection is empty.
        /// </summary>
        internal ObservableCollection<Tipiincassi> GetTipiIncasso()
        {
            ObservableCollection<Tipiincassi> oet = new ObservableCollection<Tipiincassi>();
            oet.Clear();
            
            using (Libreria.DataContext.LibreriaDBContext dc = new Libreria.DataContext.LibreriaDBContext())
            {
                foreach (Libreria.Model.tipiincassi ti in dc.tipiincassi.OrderBy(x => x.Descrizione))
                {
                    Tipiincassi item = new Tipiincassi();
                    Libreria.GestioneDB.CopiaProprieta<Libreria.Model.tipiincassi, Tipiincassi>(ti, item);
                    item.Id = ti.Id;
                    oet.Add(item);
                }
            }
            return oet;
        }

        /// <summary>
        /// Saves a till receipt and bridator lines in one context, creating it when cassa.Id is 0 or
        /// updating the stored row otherwise. Returns the result of Salvadati and writes the stored
        /// Id back into cassa.
        /// </summary>
        internal bool AggiornaCassa(Cassa cassa, bool swSospeso)
        {
            bool r = false;
            using (Libreria.DataContext.LibreriaDBContext dc = new Libreria.DataContext.LibreriaDBContext())
            {
                Libreria.Model.cassa c = new Libreria.Model.cassa();

                // An existing receipt is loaded together with its payment and VAT rows, so the
                // loops below can find those rows by Id. First throws if no receipt has cassa.Id.
                if (cassa.Id != 0)
                {
                    c = dc.cassa.First(x => x.Id == cassa.Id);
                    c.cassaincassi = dc.cassaincassi.Where(x => x.IdCassa == cassa.Id).ToList();
                    c.cassaiva = dc.cassaiva.Where(x => x.IdCassa == cassa.Id).ToList();
                }
                // The copy runs after loading, so the caller's values overwrite the stored ones.
                // For a new receipt, c is a fresh entity that is added to the context just below.
                Libreria.GestioneDB.CopiaProprieta<Cassa, Libreria.Model.cassa>(cassa, c);
                if (cassa.Id == 0)
                    dc.cassa.Add(c);

                // Detail lines are never matched by Id. Every item in ListaDettaglio is added as a
                // new row on both the create and the update path.
                foreach (Cassadettaglio ca in cassa.ListaDettaglio)
                {
                    Libreria.Model.cassadettaglio cd = new Libreria.Model.cassadettaglio();
                    cd.Descrizione = ca.Descrizione;
                    cd.Quantita = ca.Quantita;
                    cd.ValoreUnitario = ca.ValoreUnitario;
                    cd.Valore = ca.ValoreUnitario;
                    cd.CodiceIva = ca.CodiceIva;
                    cd.IdServizi = ca.IdServizi;
                    cd.IdReparto = ca.IdReparto;
                    c.cassadettaglio.Add(cd);
                }
                // A suspended receipt keeps bridator payments untouched. Stored payments are neither
                // added nor changed while swSospeso is true.
                if (!swSospeso)
                {
                    foreach (Cassaincassi cinc in cassa.ListaIncassi)
                    {
                        Libreria.Model.cassaincassi ci = new Libreria.Model.cassaincassi();
                        // A payment with a nonzero Id must be one of the rows loaded above,
                        // otherwise First throws. For a new receipt that list was never loaded
                        // from the database, so only Id 0 payments work there.
                        if (cinc.Id != 0)
                            ci = c.cassaincassi.First(x => x.Id == cinc.Id);
                        ci.IdTipoIncasso = cinc.IdTipoIncasso;
                        ci.Valore = cinc.Valore;
                        if (cinc.Id == 0)
                            c.cassaincassi.Add(ci);
                    }
                }
                // Each deposit is stored as a detail line of type "A" that points back to the
                // deposit by bridator Id.
                foreach (Cassaacconti cp in cassa.ListaAcconti)
                {
                    Libreria.Model.cassadettaglio cd = new Libreria.Model.cassadettaglio();
                    cd.Valore = cp.Importo;
                    cd.Tipo = "A";
                    cd.IdCassaAcconti = cp.Id;
                    c.cassadettaglio.Add(cd);
                }
                // VAT rows follow the same match-or-add pattern as payments, but swSospeso does
                // not gate them. For example, a row with Id 0 is added, while a row with Id 12
                // updates stored row 12.
                foreach (Cassaiva cassaiva in cassa.ListaIva)
                {
                    Libreria.Model.cassaiva iva = new Libreria.Model.cassaiva();
                    if (cassaiva.Id != 0)
                        iva = c.cassaiva.First(x => x.Id == cassaiva.Id);

                    iva.CodiceIva = cassaiva.CodiceIva;
                    iva.Imponibile = cassaiva.Imponibile;
                    iva.Imposta = cassaiva.Imposta;
                    if (cassaiva.Id == 0)
                        c.cassaiva.Add(iva);
                }
                // Salvadati's result is what the method returns. The Id is read back whatever that
                // result is.
                r = Libreria.GestioneDB.Salvadati(dc);
                // Read after saving, so a new receipt carries bridator generated key back to the
                // caller.
                cassa.Id = c.Id;
            }
            return r;
        }

        internal Cassa ControlloAccontoCassa(Prenotazioniacconti AccontoCorrente)
        {
            Cassa ca = null;
            using (Libreria.DataContext.LibreriaDBContext dc = new Libreria.DataContext.LibreriaDBContext())
            {
                // Each receipt is projected together with its payment and VAT rows. The first
                // receipt whose document type, date, number and Sezionale all equal the deposit's
                // is taken, and cainc is null when none match.
                var cainc = dc.cassa.Select(Tcassa => new
                {
                    cassa = Tcassa,
                    cassaincassi = dc.cassaincassi.Where(ci => ci.IdCassa == Tcassa.Id).ToList(),
                    cassaiva = dc.cassaiva.Where(civa => civa.IdCassa == Tcassa.Id).ToList()
                }).FirstOrDefault(z => z.cassa.TipoDocumento == AccontoCorrente.TipoDocumento && z.cassa.DataDocumento == AccontoCorrente.DataDocumento && z.cassa.NumeroDocumento == AccontoCorrente.NumeroDocumento && z.cassa.Sezionale == AccontoCorrente.Sezionale);

                // With no match, the method returns null and the caller gets no receipt.
                if (cainc != null)
                {
                    ca = new Cassa();
                    Libreria.GestioneDB.CopiaProprieta<Libreria.Model.cassa, Cassa>(cainc.cassa, ca);
                    // All four lists are created empty, so the caller can add to them without
                    // checking for null.
                    ca.ListaDettaglio = new ObservableCollection<Cassadettaglio>();
                    ca.ListaIncassi = new ObservableCollection<Cassaincassi>();
                    ca.ListaIva = new ObservableCollection<Cassaiva>();
                    ca.ListaAcconti = new ObservableCollection<Cassaacconti>();
                    // Only the first payment row and the first VAT row are copied. Detail and
                    // deposit lists stay empty whatever is stored.
                    if (cainc.cassaincassi != null && cainc.cassaincassi.Count() != 0)
                    {
                        Cassaincassi cincd = new Cassaincassi();
                        Libreria.GestioneDB.CopiaProprieta<Libreria.Model.cassaincassi, Cassaincassi>(cainc.cassaincassi.First(), cincd);
                        ca.ListaIncassi.Add(cincd);
                    }
                    if (cainc.cassaiva != null && cainc.cassaiva.Count() != 0)
                    {
                        Cassaiva civa = new Cassaiva();
                        Libreria.GestioneDB.CopiaProprieta<Libreria.Model.cassaiva, Cassaiva>(cainc.cassaiva.First(), civa);
                        ca.ListaIva.Add(civa);
                    }
                }
            }
            return ca;
        }

        /// <summary>
        /// Lists a property's tourist-tax exemptions, each joined to bridator description by Codice and
        /// sorted by that description.
        /// </summary>
        internal ObservableCollection<Struttureesenzionitassa> CaricaEsenzioniTax(int idstruttura)
        {
            // The full exemption catalogue is loaded once, before the context opens, and each
            // stored row is then resolved against it in memory.
            ObservableCollection<LibreriaHotel.Model.Esenzionitassasoggiorno> eml = LibreriaHotel.DataAccess.LibreriaHotelProvider.GetEsenzioni();
            ObservableCollection<Struttureesenzionitassa> et = new ObservableCollection<Struttureesenzionitassa>();
            et.Clear();
            using (Libreria.DataContext.LibreriaDBContext dc = new Libreria.DataContext.LibreriaDBContext())
            {
                foreach (Libreria.Model.struttureesenzionitassa item in dc.struttureesenzionitassa.Where(x => x.IdStrutturaRicettiva == idstruttura))
                {
                    Struttureesenzionitassa ite=new Struttureesenzionitassa();
                    Libreria.GestioneDB.CopiaProprieta<Libreria.Model.struttureesenzionitassa, Struttureesenzionitassa>(item, ite);
                    // First throws if a stored Codice has no entry in the catalogue, so one
                    // unknown code makes the whole call fail.
                    ite.Esenzione = eml.First(x => x.Codice == item.Codice);
                    et.Add(ite);
                }
            }
            // Sorting happens in memory after the context has closed. A new collection is built
            // from the ordered sequence and replaces the unsorted one.
            ObservableCollection<Struttureesenzionitassa> etf = new ObservableCollection<Model.Struttureesenzionitassa>(et.OrderBy(x=>x.Esenzione.Descrizione));
            return etf;
        }
    }
}
