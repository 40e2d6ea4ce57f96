/*
 * Loads and saves a contract's editing data: its surcharges, the pay elements, its levels and its
 * pay values. Each method opens its own database context inside a using block and copies the rows
 * into Contratti.Model objects, so the returned lists are detached from the database. Writes are
 * sent back one list or one item at a time. Each write method finishes with a single
 * GestioneDB.Salvadati call on its context, so all of its changes are committed together.
 */
using Contratti.Model;
using Libreria;
using Libreria.DataContext;
using Libreria.Model;
using System.Buffers;
using System.Collections.Generic;
using System.Collections.ObjectModel;
using System.Linq;
using GestioneAnagrafica;

namespace Contratti.DataAccess
{
    public partial class ContrattiProvider
    {
        /// <summary>
        /// Returns one entry per surcharge type in tipimaggiorazione, not one per stored surcharge.
        /// A type with no stored value keeps IdContrattiMaggiorazioni and Valore at their defaults.
        /// With valorenullo true, a blank entry is placed first. Example: with types 1, 2 and 3 and
        /// one stored row of type 2 with Valore 5, the result has three entries, and only the
        /// second carries an id and a value.
        /// </summary>
        internal ObservableCollection<Contratti.Model.Maggiorazioni> CaricaMaggiorazioni(int idcontratto, bool valorenullo)
        {
            ObservableCollection<Contratti.Model.Maggiorazioni> lstMaggiorazioni = new ObservableCollection<Contratti.Model.Maggiorazioni>();
            ObservableCollection <Libreria.Model.contrattimaggiorazioni> lstMaggiorazioniTabella = new ObservableCollection<Libreria.Model.contrattimaggiorazioni>();

            if (valorenullo) lstMaggiorazioni.Add(new Contratti.Model.Maggiorazioni());

            List<contrattimaggiorazioni> elemmag;
            using (LibreriaDBContext db = new LibreriaDBContext())
            {
                // The join keeps only this contract's rows. ToList loads them once, so the
                // per-type lookup below runs in memory instead of querying once per type.
                elemmag = db.contrattimaggiorazioni.Join(
                    db.contratti,
                    contrattimaggiorazioni => contrattimaggiorazioni.IdContratto,
                    contratti => contratti.Id,
                    (contrattimaggiorazioni, contratti) => new
                    {
                        contrattimaggiorazioni,
                        contratti
                    }
                ).Where(h => h.contratti.Id == idcontratto).Select(z => z.contrattimaggiorazioni).ToList();

                foreach (tipimaggiorazione item in db.tipimaggiorazione.ToList())
                {
                    Contratti.Model.Maggiorazioni maggiorazioni = new Contratti.Model.Maggiorazioni();

                    maggiorazioni.IdTipiMaggiorazione = item.Id;
                    maggiorazioni.Descrizione = item.Descrizione;

                    // If several stored rows share a type, only the first match is shown.
                    Libreria.Model.contrattimaggiorazioni elem = elemmag.FirstOrDefault(x => x.IdTipiMaggiorazione == item.Id);
                    if (elem != null) {
                        maggiorazioni.IdContrattiMaggiorazioni = elem.Id;
                        maggiorazioni.Valore = elem.Valore;
                    }
                    lstMaggiorazioni.Add(maggiorazioni);
                }
            }
            return lstMaggiorazioni;
        }

        /// <summary>
        /// Writes back a list shaped like CaricaMaggiorazioni's output. A non-zero value updates or
        /// inserts a row, and a null or zero value deletes the existing row. Every change is saved
        /// together at the end.
        /// </summary>
        internal void AggiornaMaggiorazioni(int idcontratto, ObservableCollection<Contratti.Model.Maggiorazioni> listamaggiorazioni)
        {
            using (LibreriaDBContext db = new LibreriaDBContext())
            {
                foreach (Contratti.Model.Maggiorazioni item in listamaggiorazioni)
                {
                    //--- se il valore esiste aggiorna o inserisci
                    if (item.Valore != null && item.Valore != 0)
                    {
                        // An entry never saved has no IdContrattiMaggiorazioni, finds no row, and
                        // gets a new row tied to this contract and its surcharge type.
                        Libreria.Model.contrattimaggiorazioni contrattimaggiorazioni = db.contrattimaggiorazioni.FirstOrDefault(x => x.Id == item.IdContrattiMaggiorazioni);
                        if (contrattimaggiorazioni == null)
                        {
                            contrattimaggiorazioni = new Libreria.Model.contrattimaggiorazioni();
                            contrattimaggiorazioni.IdContratto = idcontratto;
                            contrattimaggiorazioni.IdTipiMaggiorazione = item.IdTipiMaggiorazione;
                            db.Add(contrattimaggiorazioni);
                        }
                        Libreria.Model.contrattimaggiorazioni dariempire = contrattimaggiorazioni;
                        // The value is set after Add for new rows and on tracked rows for existing
                        // ones. Either way the context records it before Salvadati runs.
                        dariempire.Valore = item.Valore.Value;

                    } else {
                        // --- se il valore è nullo o 0, aggiorna quindi come eliminazione di elemento salariale
                        // --- se gia esiste nella tabella allora elimina quella riga
                        if (item.IdContrattiMaggiorazioni != null) { 
                            // First throws if the row with this id no longer exists, which stops
                            // the loop before anything is saved.
                            Libreria.Model.contrattimaggiorazioni contrattimaggiorazioni = db.contrattimaggiorazioni.First(x => x.Id == item.IdContrattiMaggiorazioni);
                            db.Remove(contrattimaggiorazioni);
                        }
                    }

                }
                //---SALVADATI---
                GestioneDB.Salvadati(db);
            }
        }

        /// <summary>
        /// Loads pay elements of Tipo "G", plus those of Tipo "L" with TipoCalcolo "Q". This is the
        /// same filter CaricaImporti applies to pay values. The optional blank entry is added
        /// before sorting, so it is ordered by its Codice like any other entry.
        /// </summary>
        public ObservableCollection<Contratti.Model.ElementiRetributivi> CaricaElementi(bool vuoto)
        {
            ObservableCollection<Contratti.Model.ElementiRetributivi> lstelementi = new ObservableCollection<Contratti.Model.ElementiRetributivi>();

            if (vuoto) lstelementi.Add(new Contratti.Model.ElementiRetributivi());

            //---ELEMENTI---
            using (LibreriaDBContext db = new LibreriaDBContext())
            {
                foreach (Libreria.Model.elementiretributivi item in db.elementiretributivi.Where(x => x.Tipo == "G" || (x.Tipo == "L" && x.TipoCalcolo == "Q")))
                {
                    Contratti.Model.ElementiRetributivi elem = new Contratti.Model.ElementiRetributivi();
                    elem.Id = item.Id;
                    elem.Codice = item.Codice;
                    elem.swProvinciale = item.swProvinciale;
                    elem.swAziendale = item.swAziendale;
                    lstelementi.Add(elem);
                }
            }
            // Sorting by Codice builds a new collection; the unsorted list is discarded.
            ObservableCollection<Contratti.Model.ElementiRetributivi> q = new ObservableCollection<Contratti.Model.ElementiRetributivi>(lstelementi.OrderBy(x => x.Codice));
            return q;
        }
        /// <summary>
        /// Returns the contract's levels in the order the query yields them, with an optional blank
        /// entry first.
        /// </summary>
        public ObservableCollection<Contratti.Model.Livelli> CaricaLivelli(int idcontratto, bool vuoto)
        {
            ObservableCollection<Contratti.Model.Livelli> lstlivelli = new ObservableCollection<Contratti.Model.Livelli>();

            if (vuoto) lstlivelli.Add(new Contratti.Model.Livelli());

            using (LibreriaDBContext db = new LibreriaDBContext())
            {
                foreach (Libreria.Model.livelli item in db.livelli.Where(x => x.IdContratto == idcontratto))
                {
                    Contratti.Model.Livelli liv = new Contratti.Model.Livelli();
                    liv.Id = item.Id;
                    liv.Codice = item.Codice;
                    liv.Descrizione = item.Descrizione;
                    lstlivelli.Add(liv);
                }
            }
            return lstlivelli;
        }

        /// <summary>
        /// Returns the contract's pay values, limited to the same element kinds as CaricaElementi.
        /// Province data is read from LibreriaFilesContext, a separate context from the pay values,
        /// and is only used to turn IdProvincia into the province's CodiceAuto.
        /// </summary>
        internal ObservableCollection<Contratti.Model.ValoriPaga> CaricaImporti(int idcontratto)
        {
            ObservableCollection<Contratti.Model.Province> lstprovince = CaricaProvince(false);

            ObservableCollection<Contratti.Model.ValoriPaga> lstvaloripaga = new ObservableCollection<Contratti.Model.ValoriPaga>();


            //---PROVINCE---
            using (LibreriaFilesContext db = new LibreriaFilesContext())
            {
                foreach (Libreria.Model.province item in db.province)
                {
                    Contratti.Model.Province prov = new Contratti.Model.Province();
                    prov.Id = item.Id;
                    prov.Descrizione = item.Descrizione;
                    prov.CodiceAuto = item.CodiceAuto;
                    lstprovince.Add(prov);
                }
            }

            //---VALORI_PAGA---
            using (LibreriaDBContext db = new LibreriaDBContext())
            {

                // The Include calls load the contract, element and level with each pay value. This
                // lets the mapping below read their fields inside the loop.
                foreach (Libreria.Model.valoripaga item in db.valoripaga.Include("contratti").Include("elementiretributivi").Include("livelli").Where(x => x.contratti.Id == idcontratto && (x.elementiretributivi.Tipo == "G" || (x.elementiretributivi.Tipo == "L" && x.elementiretributivi.TipoCalcolo == "Q"))))
                {
                    Contratti.Model.ValoriPaga elem = new Contratti.Model.ValoriPaga();

                    elem.Id = item.Id;
                    elem.Decorrenza = item.Decorrenza;
                    elem.IdElemento = item.elementiretributivi.Id;
                    elem.Elemento = item.elementiretributivi.Codice;
                    elem.IdContratto = item.contratti.Id;
                    elem.IdProvincia = item.IdProvincia;
                    elem.IdAzienda = item.IdAzienda;
                    elem.IdLivello = item.IdLivello;

                    // A pay value without a level or without a province leaves Livello or
                    // SiglaProvincia unset.
                    if (item.IdLivello != null) elem.Livello = item.livelli.Codice;
                    if (item.IdProvincia != null)
                    {
                        // First throws if a pay value points to a province that is not in
                        // lstprovince.
                        Contratti.Model.Province prov = lstprovince.First(p => p.Id == item.IdProvincia);
                        elem.SiglaProvincia = prov.CodiceAuto;
                    }
                    elem.Valore = item.Valore;

                    lstvaloripaga.Add(elem);
                }
            }
            return lstvaloripaga;
        }

        /// <summary>
        /// Saves by Id: if no row has itemdarec.Id, a new row is added instead. The element and the
        /// contract are attached as entities loaded from this context, and First throws if either
        /// id does not exist. Province, company and level are copied as plain ids.
        /// </summary>
        internal void AggiornaImporti(Contratti.Model.ValoriPaga itemdarec)
        {
            using (LibreriaDBContext db = new LibreriaDBContext())
            {
                Libreria.Model.valoripaga itemsaggiorna = db.valoripaga.FirstOrDefault(z => z.Id == itemdarec.Id);
                if (itemsaggiorna == null)
                {
                    itemsaggiorna = new Libreria.Model.valoripaga();
                    db.Add(itemsaggiorna);
                }
                itemsaggiorna.Decorrenza = itemdarec.Decorrenza;
                itemsaggiorna.elementiretributivi = db.elementiretributivi.First(x => x.Id == itemdarec.IdElemento);
                itemsaggiorna.contratti = db.contratti.First(x => x.Id == itemdarec.IdContratto);
                itemsaggiorna.IdProvincia = itemdarec.IdProvincia;
                itemsaggiorna.IdAzienda = itemdarec.IdAzienda;
                itemsaggiorna.IdLivello = itemdarec.IdLivello;
                itemsaggiorna.Valore = itemdarec.Valore;

                //---SALVADATI---
                GestioneDB.Salvadati(db);
            }
        }
        /// <summary>
        /// Deletes the pay value with the same Id. An unknown Id removes nothing, but Salvadati is
        /// still called.
        /// </summary>
        internal void CancellaImporti(Contratti.Model.ValoriPaga itemdacanc)
        {
            using (LibreriaDBContext db = new LibreriaDBContext())
            {
                Libreria.Model.valoripaga itemsaggiorna = db.valoripaga.FirstOrDefault(z => z.Id == itemdacanc.Id);
                if (itemsaggiorna != null) db.Remove(itemsaggiorna);

                //---SALVADATI---
                GestioneDB.Salvadati(db);
            }
        }
    }
}
