/*
 * Reads and writes accommodation facilities and their dependent rows (closures, tax periods, tax
 * exemptions, interface links and a parameter row) through Entity Framework, turning each database
 * entity into a model object with Libreria.GestioneDB.CopiaProprieta and back. Every method that
 * touches the database opens its own LibreriaDBContext in a using block, so no tracked entities or
 * state carry over from one call to the next. Most save methods follow one pattern: look the row
 * up by Id, add a new entity when none matches, copy the properties, save, then write the key back
 * to the caller's object. Exemptions join the stored codes with the catalogue from
 * LibreriaHotelProvider, and CercaEsenzioniComune seeds codes from a second context,
 * LibreriaFilesContext, using the town of the facility's linked record.
 */
using System;
using System.Collections.ObjectModel;
using System.Collections.Generic;
using System.Linq;
using Libreria.DataContext;
using StruttureRicettive.Model;
using Microsoft.EntityFrameworkCore;
using Libreria.Model;
using LibreriaHotel.DataAccess;
using LibreriaHotel.Model;

namespace StruttureRicettive.DataAccess
{
    /// <summary>
    /// Has no fields and an empty constructor, so any number of instances can be created and they
    /// share nothing.
    /// </summary>
    public class StruttureRicettiveProvider
    {
        public StruttureRicettiveProvider()
        {
        }

        /// <summary>
        /// Reads every row of strutturericettive with no filter and builds a new model object for
        /// each one; the context is disposed before returning, so the result is not tracked by any
        /// context.
        /// </summary>
        private ObservableCollection<Strutturericettive> CaricaStruttureRicettive()
        {
            ObservableCollection<Strutturericettive> listastrutture = new ObservableCollection<Strutturericettive>();
            using (var conn = new LibreriaDBContext())
            {
                foreach (Libreria.Model.strutturericettive struttura in conn.strutturericettive)
                {
                    Strutturericettive _sr = new Strutturericettive();
                    Libreria.GestioneDB.CopiaProprieta(struttura, _sr);
                    listastrutture.Add(_sr);
                }
            }
            return listastrutture;
        }

        /// <summary>
        /// Each call queries the database again and returns a new collection; nothing is cached
        /// between calls.
        /// </summary>
        public ObservableCollection<Strutturericettive> GetCaricaStruttureRicettive()
        {
            return CaricaStruttureRicettive();
        }

        public void AggiornaSR(Strutturericettive TStruttureRicettive)
        {
            using (var conn = new LibreriaDBContext())
            {
                // A caller's object that matches no stored row, such as a new facility with Id 0,
                // leads to a new entity being added, so this one method serves for both insert and
                // update.
                Libreria.Model.strutturericettive _sr1 = conn.strutturericettive.FirstOrDefault(z => z.Id == TStruttureRicettive.Id);
                if (_sr1 == null)
                {
                    _sr1 = new Libreria.Model.strutturericettive();
                    conn.strutturericettive.Add(_sr1);
                }
                Libreria.GestioneDB.CopiaProprieta(TStruttureRicettive, _sr1);
                conn.SaveChanges();
                // Copying the key back after the save means a second call with the same object
                // updates the row instead of inserting another one.
                TStruttureRicettive.Id = _sr1.Id;
            }
        }

        public void CancellaSR(Strutturericettive TStruttureRicettive)
        {
            using (var conn = new LibreriaDBContext())
            {
                Libreria.Model.strutturericettive _sr1 = conn.strutturericettive.FirstOrDefault(z => z.Id == TStruttureRicettive.Id);
                if (_sr1 != null)
                {
                    // Exemptions, tax periods and closures are marked for removal before the
                    // facility, and all of them are committed by the single SaveChanges below.
                    // Each loop removes the first item until the collection reports zero, so it
                    // relies on a removal taking the item out of that navigation collection.
                    while (_sr1.struttureesenzionitassa.Count()!=0)
                        conn.Remove(_sr1.struttureesenzionitassa.First());
                    while (_sr1.struttureperioditassa.Count() != 0)
                        conn.Remove(_sr1.struttureperioditassa.First());
                    while (_sr1.strutturericettivechiusure.Count() != 0)
                        conn.Remove(_sr1.strutturericettivechiusure.First());
                    conn.Remove(_sr1);
                    conn.SaveChanges();
                }
            }
        }

        /// <summary>
        /// Returns only the activities whose IdAziende equals the given company id, as new model
        /// objects in the order the database returns them.
        /// </summary>
        internal ObservableCollection<Aziendeattivita> CaricaAttivita(short? idazienda)
        {
            ObservableCollection<Aziendeattivita> ret = new ObservableCollection<Aziendeattivita>();
            ret.Clear();
            using (var conn = new LibreriaDBContext())
            {
                foreach (Libreria.Model.aziendeattivita attivita in conn.aziendeattivita.Where(x => x.IdAziende == idazienda))
                {
                    Aziendeattivita _aa = new Aziendeattivita();
                    Libreria.GestioneDB.CopiaProprieta(attivita, _aa);
                    ret.Add(_aa);
                }
            }
            return ret;
        }
        /// <summary>
        /// Loads the closures of one facility only, unsorted, as new model objects.
        /// </summary>
        internal ObservableCollection<Strutturericettivechiusure> CaricaChiusure(int idstruttura)
        {
            ObservableCollection<Strutturericettivechiusure> ret = new ObservableCollection<Strutturericettivechiusure>();
            ret.Clear();
            using (var conn = new LibreriaDBContext())
            {
                foreach (Libreria.Model.strutturericettivechiusure chiusura in conn.strutturericettivechiusure.Where(x => x.IdStrutturaRicettiva == idstruttura))
                {
                    Strutturericettivechiusure _sc = new Strutturericettivechiusure();
                    Libreria.GestioneDB.CopiaProprieta(chiusura, _sc);
                    ret.Add(_sc);
                }
            }
            return ret;
        }
        internal void AggiornaChiusura(Strutturericettivechiusure chiusura)
        {
            using (var conn = new LibreriaDBContext())
            {
                // The extra Id != 0 test means an item with Id 0 never matches a stored row and
                // always causes an insert, even when a row with key 0 exists.
                Libreria.Model.strutturericettivechiusure _sc1 = conn.strutturericettivechiusure.FirstOrDefault(z => z.Id == chiusura.Id && z.Id!=0);
                if (_sc1 == null)
                {
                    _sc1 = new Libreria.Model.strutturericettivechiusure();
                    conn.strutturericettivechiusure.Add(_sc1);
                }
                Libreria.GestioneDB.CopiaProprieta(chiusura, _sc1);
                conn.SaveChanges();
                chiusura.Id = _sc1.Id;
            }
        }
        /// <summary>
        /// A closure whose Id matches no row is ignored without error and nothing is saved.
        /// </summary>
        internal void CancellaChiusura(Strutturericettivechiusure strutturericettivechiusure)
        {
            using (var conn = new LibreriaDBContext())
            {
                Libreria.Model.strutturericettivechiusure _sc1 = conn.strutturericettivechiusure.FirstOrDefault(z => z.Id == strutturericettivechiusure.Id);
                if (_sc1 != null)
                {
                    conn.Remove(_sc1);
                    conn.SaveChanges();
                }
            }
        }

        internal ObservableCollection<Struttureperioditassa> CaricaPeriodiTax(int idstruttura)
        {
            ObservableCollection<Struttureperioditassa> ret = new ObservableCollection<Struttureperioditassa>();
            ret.Clear();
            using (var conn = new LibreriaDBContext())
            {
                struttureperioditassa workperiodo = null;
                if (conn.struttureperioditassa.Count() == 1)
                {
                    // Only when the table holds exactly one row and bridator key is 0 is that row
                    // removed and added again; every other state of the table is left as it is.
                    if (conn.struttureperioditassa.First().Id == 0)
                    {
                        workperiodo = conn.struttureperioditassa.First();
                        conn.Remove(workperiodo);
                        conn.SaveChanges();
                        conn.struttureperioditassa.Add(workperiodo);
                        conn.SaveChanges();
                    }
                }
                // The single-row check above looks at the whole table, while this loop reads only
                // the rows whose IdStrutturaRicettiva matches the given facility.
                foreach (Libreria.Model.struttureperioditassa perioditax in conn.struttureperioditassa.Where(x => x.IdStrutturaRicettiva == idstruttura))
                {
                    Struttureperioditassa _sc = new Struttureperioditassa();
                    Libreria.GestioneDB.CopiaProprieta(perioditax, _sc);
                    ret.Add(_sc);
                }
            }
            // The result is a new collection sorted by start month, then start day, so bridator order
            // does not depend on the order the rows come back from the database.
            return new ObservableCollection<Struttureperioditassa>(ret.OrderBy(x => x.MeseInizio).ThenBy(x => x.GiornoInizio));
        }

        internal void AggiornaPeriodiTax(Struttureperioditassa itemdarec)
        {
            using (var conn = new LibreriaDBContext())
            {
                // This lookup has no Id != 0 test, so a new item with Id 0 updates the stored row
                // whose key is 0, when there is one, rather than adding a row.
                Libreria.Model.struttureperioditassa _sr1 = conn.struttureperioditassa.FirstOrDefault(z => z.Id == itemdarec.Id);
                if (_sr1 == null)
                {
                    _sr1 = new Libreria.Model.struttureperioditassa();
                    conn.Add(_sr1);
                }
                Libreria.GestioneDB.CopiaProprieta(itemdarec, _sr1);
                conn.SaveChanges();
                // This check runs after the save, so it sees the record just saved; when that is
                // the only row and bridator key is still 0, it is removed and added again in the same
                // way as on loading.
                if (conn.struttureperioditassa.Count() == 1)
                {
                    if (conn.struttureperioditassa.First().Id == 0)
                    {
                        conn.Remove(conn.struttureperioditassa.First());
                        conn.struttureperioditassa.Add(_sr1);
                        conn.SaveChanges();
                    }
                }
                // The key is copied back only after the possible remove and re-add, so the caller
                // gets the value _sr1 holds at the end.
                itemdarec.Id = _sr1.Id;
            }
        }

        /// <summary>
        /// Deletes by Id alone; when no row matches, nothing happens.
        /// </summary>
        internal void CancellaPeriodiTax(Struttureperioditassa itemdacanc)
        {
            using (var conn = new LibreriaDBContext())
            {
                Libreria.Model.struttureperioditassa _sr1 = conn.struttureperioditassa.FirstOrDefault(z => z.Id == itemdacanc.Id);
                if (_sr1 != null)
                {
                    conn.Remove(_sr1);
                    conn.SaveChanges();
                }
            }
        }

        internal ObservableCollection<Struttureesenzionitassa> CaricaEsenzioniTax(int idstruttura)
        {
            // The catalogue of exemptions drives the result, so the list shows every known
            // exemption, not only the ones stored for this facility.
            ObservableCollection<Esenzionitassasoggiorno> lesenzioni = LibreriaHotelProvider.GetEsenzioni();
            ObservableCollection<Struttureesenzionitassa> listaesenzioni = new ObservableCollection<Struttureesenzionitassa>();
            ObservableCollection<Struttureesenzionitassa> ret = new ObservableCollection<Struttureesenzionitassa>();
            listaesenzioni.Clear();
            using (var conn = new LibreriaDBContext())
            {
                foreach (Libreria.Model.struttureesenzionitassa esenziontax in conn.struttureesenzionitassa.Where(x => x.IdStrutturaRicettiva == idstruttura))
                {
                    Struttureesenzionitassa _sc = new Struttureesenzionitassa();
                    Libreria.GestioneDB.CopiaProprieta(esenziontax, _sc);
                    listaesenzioni.Add(_sc);
                }
            }
            foreach(Esenzionitassasoggiorno esenzione in lesenzioni)
            {
                // Items are matched on Codice. Example: catalogue A, B, C with only B stored gives
                // three items, B from the database with Abilitata set to true, A and C new objects
                // with their default values. Stored codes missing from the catalogue are dropped.
                Struttureesenzionitassa _se = listaesenzioni.FirstOrDefault(x => x.Codice == esenzione.Codice);
                if (_se == null) _se = new Struttureesenzionitassa();
                else _se.Abilitata = true;
                // Every returned item gets its catalogue entry here, and AggiornaEsenzioniTax
                // later reads the code from this Esenzione rather than from the item's own Codice.
                _se.Esenzione = esenzione;
                ret.Add(_se);
            }
            // Sorting by the catalogue description gives a fixed display order whatever the
            // database order.
            return new ObservableCollection<Struttureesenzionitassa>(ret.OrderBy(x => x.Esenzione.Descrizione));
        }

        internal void CercaEsenzioniComune(int idstruttura)
        {
            string codicecomune = string.Empty;
            using (var conn = new LibreriaDBContext())
            {
                // The three Include calls load the activity, its seat and the seat's record in the
                // same query, so the navigation chain read below is filled in.
                var saz = conn.strutturericettive.Include("aziendeattivita").Include("aziendeattivita.aziendesedi").Include("aziendeattivita.aziendesedi.anagrafica").FirstOrDefault(x => x.Id == idstruttura);
                // Each link from the facility to bridator activity, the activity's seat and the seat's
                // record may be missing, and then no town code is read.
                if (saz.aziendeattivita != null && saz.aziendeattivita.aziendesedi != null && saz.aziendeattivita.aziendesedi.anagrafica != null)
                    codicecomune = saz.aziendeattivita.aziendesedi.anagrafica.ComuneLegale;
                // With no town code the method returns before opening the second context, and no
                // rows are added.
                if (string.IsNullOrEmpty(codicecomune)) return;

                using (var connfiles = new LibreriaFilesContext())
                {
                    // One exemption row is added for each code listed for the town in the files
                    // context; rows already stored for the facility are not checked, so each call
                    // adds the full set again.
                    foreach (esenzionitassasoggiornocodici esenzcomune in connfiles.esenzionitassasoggiornocodici.Where(x => x.CodiceComune == codicecomune))
                    {
                        Libreria.Model.struttureesenzionitassa _se = new Libreria.Model.struttureesenzionitassa();
                        _se.IdStrutturaRicettiva = idstruttura;
                        _se.Codice = esenzcomune.Codice;
                        conn.struttureesenzionitassa.Add(_se);
                    }
                    // All new rows are committed by one save after the loop, while both contexts
                    // are still open.
                    conn.SaveChanges();
                }
            }
        }

        internal void AggiornaEsenzioniTax(int idstruttura, ObservableCollection<Struttureesenzionitassa> listaesenzionitax)
        {
            using (var conn = new LibreriaDBContext())
            {
                // Count runs as a database query, so the SaveChanges inside the loop is what makes
                // it drop; without it the same first row would be found on every pass and the loop
                // would not end.
                while (conn.struttureesenzionitassa.Where(x => x.IdStrutturaRicettiva == idstruttura).Count() != 0)
                {
                    conn.Remove(conn.struttureesenzionitassa.Where(x => x.IdStrutturaRicettiva == idstruttura).First());
                    conn.SaveChanges();
                }
                // Only items with Abilitata set become rows, so clearing the flag on an item
                // removes that exemption for the facility.
                foreach (Struttureesenzionitassa esenzione in listaesenzionitax.Where(x => x.Abilitata))
                {
                    Libreria.Model.struttureesenzionitassa _se = new Libreria.Model.struttureesenzionitassa();
                    _se.Codice = esenzione.Esenzione.Codice;
                    _se.IdStrutturaRicettiva = idstruttura;
                    conn.struttureesenzionitassa.Add(_se);
                }
                // The inserts are committed only after the deletions above are already saved, so
                // if this save fails the facility is left with no exemptions.
                conn.SaveChanges();
            }
        }

        /// <summary>
        /// Loads every row of codiciiva with no filter, as new model objects in database order.
        /// </summary>
        internal ObservableCollection<Codiciiva> CaricaCodiciiva()
        {
            ObservableCollection<Codiciiva> listacodiciiva = new ObservableCollection<Codiciiva>();
            using (var conn = new LibreriaDBContext())
            {
                foreach (Libreria.Model.codiciiva cod in conn.codiciiva)
                {
                    Codiciiva _ci = new Codiciiva();
                    Libreria.GestioneDB.CopiaProprieta(cod, _ci);
                    listacodiciiva.Add(_ci);
                }
            }
            return listacodiciiva;
        }

        /// <summary>
        /// Returns a plain List of the links whose IdStruttura equals the given facility, in
        /// database order.
        /// </summary>
        internal List<StrutturericettiveInterfacciamenti> GetInterfacciamenti(int idstruttura)
        {
            List<StrutturericettiveInterfacciamenti> ret = new List<StrutturericettiveInterfacciamenti>() ;
            using (var conn = new LibreriaDBContext())
            {
                var lista = conn.strutturericettiveinterfacciamenti.Where(strutturericettiveinterfacciamenti => strutturericettiveinterfacciamenti.IdStruttura == idstruttura);
                foreach (var i in lista)
                {
                    StrutturericettiveInterfacciamenti _si = new StrutturericettiveInterfacciamenti();
                    Libreria.GestioneDB.CopiaProprieta(i, _si);
                    ret.Add(_si);
                }
            }
            return ret;
        }
        internal void AggiornaInterfacciamento(StrutturericettiveInterfacciamenti interfacciamentoCorrente)
        {
            using (var conn = new LibreriaDBContext())
            {
                // Same find-or-add pattern as the other save methods, but it saves through
                // Libreria.GestioneDB.Salvadati and does not copy the generated key back to the
                // caller's object.
                strutturericettiveinterfacciamenti _si = conn.strutturericettiveinterfacciamenti.Where(strutturericettiveinterfacciamenti => strutturericettiveinterfacciamenti.Id == interfacciamentoCorrente.Id).FirstOrDefault();
                if (_si == null)
                {
                    _si = new strutturericettiveinterfacciamenti();
                    conn.strutturericettiveinterfacciamenti.Add(_si);
                }

                Libreria.GestioneDB.CopiaProprieta(interfacciamentoCorrente, _si);
                Libreria.GestioneDB.Salvadati(conn);
            }
        }
        /// <summary>
        /// A missing id makes the method return without saving anything.
        /// </summary>
        internal void CancellaInterfacciamento(int id)
        {
            using (var conn = new LibreriaDBContext())
            {
                strutturericettiveinterfacciamenti _si = conn.strutturericettiveinterfacciamenti.Where(strutturericettiveinterfacciamenti => strutturericettiveinterfacciamenti.Id == id).FirstOrDefault();
                if (_si == null) return;
                conn.Remove(_si);
                Libreria.GestioneDB.Salvadati(conn);
            }
        }
        /// <summary>
        /// Moves the service settings held in the first obvitix row into link rows for this
        /// facility, one row for each kind of service that is set.
        /// </summary>
        internal void ImportaInterfacciamenti(int idstruttura)
        {
            using (var conn = new LibreriaDBContext())
            {
                // Only the first obvitix row is read; any further rows are left untouched.
                obvitix _dg = conn.obvitix.Select(obvitix => obvitix).FirstOrDefault();
                // With no obvitix row there is nothing to move and nothing is saved.
                if (_dg == null) return;
                if (!string.IsNullOrEmpty(_dg.IdURW))
                {
                    strutturericettiveinterfacciamenti _si = new strutturericettiveinterfacciamenti();
                    _si.IdStruttura = idstruttura;
                    _si.Tipo = "TV";
                    _si.IdURW = _dg.IdURW;
                    conn.strutturericettiveinterfacciamenti.Add(_si);
                    // The fields in obvitix are cleared only when the save of the new link
                    // succeeds, so the settings are never lost between the two records.
                    if (Libreria.GestioneDB.Salvadati(conn))
                        _dg.IdURW = null;
                }
                if (!string.IsNullOrEmpty(_dg.PrivateKeyPassportScan))
                {
                    strutturericettiveinterfacciamenti _si = new strutturericettiveinterfacciamenti();
                    _si.IdStruttura = idstruttura;
                    _si.Tipo = "SD";
                    _si.PrivateKeyPassportScan = _dg.PrivateKeyPassportScan;
                    _si.PublicKeyPassportScan = _dg.PublicKeyPassportScan;
                    conn.strutturericettiveinterfacciamenti.Add(_si);
                    if (Libreria.GestioneDB.Salvadati(conn))
                    {
                        _dg.PrivateKeyPassportScan = null;
                        _dg.PublicKeyPassportScan = null;
                    }
                }
                // This block writes Tipo "SD" like the previous one, so one call can create two
                // links of that type for the same facility.
                if (_dg.owneridFacileCheckin!=null)
                {
                    strutturericettiveinterfacciamenti _si = new strutturericettiveinterfacciamenti();
                    _si.IdStruttura = idstruttura;
                    _si.Tipo = "SD";
                    _si.owneridFacileCheckin = _dg.owneridFacileCheckin;
                    _si.userFacileCheckin = _dg.userFacileCheckin;
                    _si.pwdFacileCheckin = _dg.pwdFacileCheckin;
                    conn.strutturericettiveinterfacciamenti.Add(_si);
                    if (Libreria.GestioneDB.Salvadati(conn))
                    {
                        _dg.owneridFacileCheckin = null;
                        _dg.pwdFacileCheckin = null;
                        _dg.userFacileCheckin = null;
                    }
                }
                // Each block adds its link and saves at once, so a failure in one block does not
                // stop the later blocks from trying their own save.
                if (_dg.POTipo!=null)
                {
                    strutturericettiveinterfacciamenti _si = new strutturericettiveinterfacciamenti();
                    _si.IdStruttura = idstruttura;
                    _si.Tipo = "PO";
                    _si.POTipo = _dg.POTipo;
                    _si.POId = _dg.POId;
                    _si.POAlias = _dg.POAlias;
                    _si.POChiaveSegreta = _dg.POChiaveSegreta;
                    conn.strutturericettiveinterfacciamenti.Add(_si);
                    if (Libreria.GestioneDB.Salvadati(conn))
                    {
                        _dg.POTipo = null;
                        _dg.POId = null;
                        _dg.POAlias = null;
                        _dg.POChiaveSegreta = null;
                    }
                }
                // Saves the cleared obvitix fields, since each of them was changed only after the
                // previous save.
                Libreria.GestioneDB.Salvadati(conn);
            }
        }
        
        /// <summary>
        /// Reads Valori from the first parameter row with TipoTabella "PO" and splits it on '|'.
        /// Example: "a|b" gives ["a","b"], and an empty string gives a list with one empty string.
        /// A missing row, or a null Valori, gives an empty list.
        /// </summary>
        internal List<string> GetTerminiAggiuntivi()
        {
            string s;
            using (var conn = new LibreriaDBContext())
            {
                s = conn.tabellaparametri.Where(tabparams => tabparams.TipoTabella == "PO").Select(tabparams => tabparams.Valori).FirstOrDefault();
                if (s == null)
                    return new List<string>();
            }
            return s.Split('|').ToList<string>();
        }

        /// <summary>
        /// Writes the list back to the same "PO" parameter row that GetTerminiAggiuntivi reads,
        /// creating that row when it does not exist yet.
        /// </summary>
        internal void SalvaTerminiAggintivi(List<string> valori)
        {
            using (var conn = new LibreriaDBContext())
            {
                tabellaparametri _tbl = conn.tabellaparametri.Where(tabparams => tabparams.TipoTabella == "PO").FirstOrDefault();
                if (_tbl == null)
                {
                    _tbl = new tabellaparametri();
                    _tbl.TipoTabella = "PO";
                    conn.tabellaparametri.Add(_tbl);
                }
                // The values are joined with '|' and no separator follows the last one. Example:
                // ["a","b","c"] becomes "a|b|c"; an empty list becomes an empty string, which
                // GetTerminiAggiuntivi reads back as one empty item. A value that itself contains
                // '|' comes back split into several items.
                _tbl.Valori = string.Empty;
                for (int i = 0; i < valori.Count; i++)
                {
                    _tbl.Valori += valori[i];
                    if (i < valori.Count - 1)
                        _tbl.Valori += "|";
                }
                Libreria.GestioneDB.Salvadati(conn);
            }
        }
    }
}
