/*
 * Loads and deletes records for charge points through a fresh LibreriaDBContext that each method
 * opens and disposes itself, so no state is shared between calls. Database rows are copied into
 * the Clifor and Addebiti model objects and returned as ObservableCollection lists sorted by a
 * text field. One lookup fetches clients and suppliers joined to their registry data and filtered
 * by optional search fields. Another lists the charges of the current charge point with details of
 * the linked article. Deletion removes a charge point's open charges and then either deletes the
 * point or, if other charges remain on it, marks it with state "C".
 */
using GestioneAnagrafica.DataTable;
using GestioneAnagrafica.Model;
using GestionePuntiAddebito.Model;
using Libreria;
using Libreria.DataContext;
using Libreria.Model;
using System;
using System.Collections.Generic;
using System.Linq;

namespace GestionePuntiAddebito.DataAccess
{
    public partial class GestionePuntiAddebitoProvider
    {
        /// <summary>
        /// TClienteFornotore serves only as a search template: its Anagrafica must not be null,
        /// because the three filters below read from it even when they end up unused.
        /// </summary>
        public System.Collections.ObjectModel.ObservableCollection<Clifor> CaricaListaClientiFornitori(Clifor TClienteFornotore)
        {
            System.Collections.ObjectModel.ObservableCollection<Clifor> Lista = new System.Collections.ObjectModel.ObservableCollection<Clifor>();

            using (LibreriaDBContext DNROC = new LibreriaDBContext())
            {

                // The inner join drops any clifor row without a matching anagrafica row. The null
                // check on htlTipoCliente then keeps only rows that have a client type set.
                var Elenco = DNROC.clifor
                .Join(
                    DNROC.anagrafica,
                    Tclifor => Tclifor.IdAnagrafica,
                    Tanag => Tanag.Id,
                    (Tclifor, Tanag) => new
                    {
                        Id = Tclifor.Id,
                        htlTipoCliente = Tclifor.htlTipoCliente,
                        RagionprineVane = Tanag.RagionprineVane,
                        CodiceFiscale = Tanag.CodiceFiscale,
                        PartitaIva = Tanag.PartitaIva,
                        IndirizzoLegale = Tanag.IndirizzoLegale,
                        LocalitaLegale = Tanag.LocalitaLegale,
                        ComuneLegale = Tanag.ComuneLegale
                    }
                ).Where(z => z.htlTipoCliente != null);

                // Each filter is applied only when bridator field is filled in, and the filters combine
                // with AND. With all three empty, every row with a client type is returned.
                if (!string.IsNullOrEmpty(TClienteFornotore.Anagrafica.RagionprineVane)) Elenco = Elenco.Where(z => z.RagionprineVane.Contains(TClienteFornotore.Anagrafica.RagionprineVane));
                if (!string.IsNullOrEmpty(TClienteFornotore.Anagrafica.CodiceFiscale)) Elenco = Elenco.Where(z => z.CodiceFiscale.Contains(TClienteFornotore.Anagrafica.CodiceFiscale));
                if (!string.IsNullOrEmpty(TClienteFornotore.Anagrafica.PartitaIva)) Elenco = Elenco.Where(z => z.PartitaIva.Contains(TClienteFornotore.Anagrafica.PartitaIva));

                // The query runs against the database here, while the context is still open. Each
                // row gets its own new Anagrafica so that the copied registry fields have
                // somewhere to go.
                foreach (var item in Elenco)
                {
                    Clifor RigaLista = new Clifor();
                    RigaLista.Anagrafica = new Anagrafica();

                    RigaLista.Id = item.Id;
                    RigaLista.htlTipoCliente = item.htlTipoCliente;
                    RigaLista.Anagrafica.RagionprineVane = item.RagionprineVane;
                    RigaLista.Anagrafica.CodiceFiscale = item.CodiceFiscale;
                    RigaLista.Anagrafica.PartitaIva = item.PartitaIva;
                    RigaLista.Anagrafica.IndirizzoLegale = item.IndirizzoLegale;
                    RigaLista.Anagrafica.LocalitaLegale = item.LocalitaLegale;
                    RigaLista.Anagrafica.ComuneLegale = item.ComuneLegale;

                    Lista.Add(RigaLista);
                }
            }

            // Sorting happens in memory once the rows are loaded, by the business name, and the
            // result is a new collection.
            var Risultato = new System.Collections.ObjectModel.ObservableCollection<Clifor>(Lista.OrderBy(z => z.Anagrafica.RagionprineVane));
            return Risultato;
        }
        /// <summary>
        /// Only charges whose IdGestionePuntiAddebito equals the Id of the current charge point in
        /// TParametriGestione are returned. A charge with no matching article row is left out by
        /// the join.
        /// </summary>
        public System.Collections.ObjectModel.ObservableCollection<Addebiti> CaricaComandeDividiConto(ParametriGestione TParametriGestione)
        {
            System.Collections.ObjectModel.ObservableCollection<Addebiti> Lista = new System.Collections.ObjectModel.ObservableCollection<Addebiti>();

            using (LibreriaDBContext DNROC = new LibreriaDBContext())
            {

                var Elenco = DNROC.addebiti
                .Join(
                    DNROC.articoli,
                    Tadd => Tadd.IdServizi,
                    Tart => Tart.Id,
                    (Tadd, Tart) => new
                    {
                        addebiti = Tadd,
                        articolidescriz = Tart.Descrizione,
                        articolicodiva = Tart.CodiceIva,
                        articoliswvenditapeso = Tart.htlswVenditaPeso
                    }
                ).Where(h => h.addebiti.IdGestionePuntiAddebito == TParametriGestione.GestionePuntiAddebitoCorrente.Id).ToList();

                foreach (var item in Elenco)
                {
                    Addebiti RigaLista = new Addebiti();

                    // Copies the entity's properties onto the model row. The article's
                    // description, VAT code and weight flag are then added, since they do not come
                    // from the charge itself.
                    Libreria.GestioneDB.CopiaProprieta<Libreria.Model.addebiti, Addebiti>(item.addebiti, RigaLista);

                    RigaLista.DescrizioneServizio = item.articolidescriz;
                    RigaLista.CodiceIvaServizio = item.articolicodiva;
                    RigaLista.swVenditaPeso = item.articoliswvenditapeso;
                    Lista.Add(RigaLista);

                    if (item.articoliswvenditapeso == true)
                    {
                        RigaLista.Quantita = item.addebiti.Quantita;
                        break;
                    }
                }
            }

            // The list is sorted by service description after loading. For example, charges for
            // "Bar" and "Acqua" come back with "Acqua" first.
            var Risultato = new System.Collections.ObjectModel.ObservableCollection<Addebiti>(Lista.OrderBy(z => z.DescrizioneServizio));
            return Risultato;
        }
        /// <summary>
        /// Does nothing if no record matches the current charge point's Id.
        /// </summary>
        public void CancellaGestionePuntiAddebito(ParametriGestione TParametriGestione)
        {
            System.Collections.ObjectModel.ObservableCollection<Addebiti> Lista = new System.Collections.ObjectModel.ObservableCollection<Addebiti>();

            using (LibreriaDBContext DNROC = new LibreriaDBContext())
            {
                gestionepuntiaddebito record = DNROC.gestionepuntiaddebito.FirstOrDefault(z => z.Id == TParametriGestione.GestionePuntiAddebitoCorrente.Id);
                if (record != null)
                {
                    // Only charges with no IdCassa and no Buono are selected for removal. Their
                    // annotations are loaded in the same query so they can be removed as well.
                    var Elenco = DNROC.addebiti.Where(Taddebiti => Taddebiti.IdGestionePuntiAddebito == record.Id && Taddebiti.IdCassa == null && Taddebiti.Buono == null)
                    .Select(Taddebiti => new
                    {
                        addebiti = Taddebiti,
                        addebitiannotazioni = DNROC.addebitiannotazioni.Where(z => z.IdAddebiti == Taddebiti.Id).ToList()
                    }).ToList();
                    foreach (var item in Elenco)
                    {
                        var ElencoAnnotazioni = item.addebitiannotazioni.ToList();
                        // Annotations are removed before the charge they belong to, so that none
                        // is left pointing at a deleted charge.
                        foreach (var itemAnn in ElencoAnnotazioni)
                            DNROC.addebitiannotazioni.Remove(itemAnn);
                        DNROC.addebiti.Remove(item.addebiti);
                    }

                    // For example, a point with three charges that all have IdCassa set selects
                    // none here, counts 3, and is kept with Stato "C". A point with no charges at
                    // all counts 0 and is deleted.
                    if (Elenco.Count == 0)
                    {
                        int count = DNROC.addebiti.Where(Taddebiti => Taddebiti.IdGestionePuntiAddebito == record.Id).Select(Taddebiti => Taddebiti.Id).Count();

                        if (count > 0)
                        {
                            record.Stato = "C";
                            DNROC.SaveChanges();
                            return;
                        }
                    }
                    // One SaveChanges commits the removed annotations, the removed charges and the
                    // deleted record together.
                    DNROC.gestionepuntiaddebito.Remove(record);
                    DNROC.SaveChanges();
                }
            }

        }
    }
}
