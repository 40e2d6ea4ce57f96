/*
 * Reads and writes inventory stock records, item-depot links, items and per-department prices
 * through the Libreria database context. Each method opens its own short-lived context, so no
 * state carries between calls and they may come in any order. Rows are found with First, which
 * throws when nothing matches, or with FirstOrDefault, which yields null. The writing methods
 * change tracked entities and save before the context is disposed. AggiornaMeldalia saves the item
 * first, then hands each department price to AggiornaReparto, which opens a separate context for
 * each call.
 */
using Microsoft.EntityFrameworkCore;
using Libreria.DataContext;
using Libreria.Model;
using System;
using System.Collections.ObjectModel;
using System.Linq;

namespace Inventario.DataAccess;

public class InventarioProvider
{
    public InventarioProvider()
    { }

    /// <summary>
    /// Writes the count fields of every row into bridator stock record and saves them all with one save
    /// call. First throws if any Id has no stock record.
    /// </summary>
    internal void StoricoGiacenze(ObservableCollection<Inventario.Model.ListaStampa> ListaStampa)
    {
        using(LibreriaDBContext ctx = new())
        {
            // Every row is changed in the same context and nothing is written until the save
            // below, so a missing Id throws before any row is stored.
            foreach(var item in ListaStampa)
            {
                var x = ctx.giacenze.First(z => z.Id == item.Id);
                x.QuantitaAllaData = item.QuantitaAllaData;
                x.StatoInventario = item.StatoInventario;
                x.DataInventario = item.DataInventario;
                x.QuantitaInventariata = item.QuantitaInventariata;
            }

            Libreria.GestioneDB.Salvadati(ctx);
        }
    }

    /// <summary>
    /// Copies the four count fields onto the stock record and the unsold flag onto its item, then
    /// writes both with one save. First throws if either row is missing, and then neither is
    /// changed.
    /// </summary>
    internal void AggiornaGiacenze(Inventario.Model.ListaStampa giacenzecorrente)
    {
        using (LibreriaDBContext ctx = new())
        {
            var x = ctx.giacenze.First(z => z.Id == giacenzecorrente.Id);
            x.StatoInventario = giacenzecorrente.StatoInventario;
            x.QuantitaInventariata = giacenzecorrente.QuantitaInventariata;
            x.DataInventario = giacenzecorrente.DataInventario;
            x.QuantitaAllaData = giacenzecorrente.QuantitaAllaData;

            var art=ctx.articoli.First(x=>x.Id== giacenzecorrente.IdArticolo);
            art.swMaterialeInvenduto = giacenzecorrente.swMaterialeInvenduto;

            Libreria.GestioneDB.Salvadati(ctx);
        }
    }

    /// <summary>
    /// Deletes the stock record with the given Id and saves directly; throws when no such record
    /// exists.
    /// </summary>
    internal void CancellaGiacenza(int idgiacenza)
    {
        using (LibreriaDBContext ctx = new())
        {
            var x = ctx.giacenze.First(z => z.Id == idgiacenza);
            ctx.giacenze.Remove(x);
            ctx.SaveChanges();
        }
    }

    /// <summary>
    /// Links item and depot if needed, then finds or creates the link's stock record for the given
    /// year and sezionale. New or existing, the record is set to status "S", the given date and an
    /// on-date quantity of zero, and its Id is returned.
    /// </summary>
    internal int AggiungiArticoli(int? idarticolo, int? iddeposito, int esercizio,DateTime datainventario, short stampasezionale)
    {
        using (LibreriaDBContext ctx = new())
        {
            var artdep = ctx.articolideposito.FirstOrDefault(x => x.IdArticolo == idarticolo && x.IdDeposito == iddeposito);
            if (artdep == null)
            {
                artdep = new articolideposito();
                // .Value throws when a null id reaches this branch.
                artdep.IdArticolo = idarticolo.Value;
                artdep.IdDeposito = iddeposito.Value;
                ctx.articolideposito.Add(artdep);
                // Saved at once so the new link gets bridator generated Id before it is used as the
                // stock record's key.
                ctx.SaveChanges();
            }

            var giac = ctx.giacenze.FirstOrDefault(x => x.IdArticoloDeposito== artdep.Id && x.Esercizio==esercizio && x.Sezionale==stampasezionale);
            if (giac == null)
            {
                giac = new giacenze();
                giac.IdArticoloDeposito = artdep.Id;
                // The year is narrowed by a cast to short, so in an unchecked context 40000 would
                // be stored as -25536.
                giac.Esercizio =(short)esercizio;
                giac.Sezionale = stampasezionale;
                ctx.giacenze.Add(giac);
            }

            giac.StatoInventario="S";
            giac.DataInventario= datainventario;
            giac.QuantitaAllaData = 0;

            // This save assigns giac.Id for a new record, which is why it must come before the
            // return.
            ctx.SaveChanges();

            return giac.Id;
        }
    }

    /// <summary>
    /// True when at least one articolidistintabase row refers to the item.
    /// </summary>
    internal bool ArticoloDistinta(int idarticolo)
    {
        bool e = false;
        using (LibreriaDBContext ctx = new())
        {
            var x=ctx.articolidistintabase.FirstOrDefault(x => x.IdArticolo == idarticolo);
            if (x != null)
                e = true;
        }
        return e;
    }

    /// <summary>
    /// Returns a new row holding only the counted quantity, status and the item's unsold flag, or
    /// null when the stock record is gone.
    /// </summary>
    internal Inventario.Model.ListaStampa LeggiGiacenza(Inventario.Model.ListaStampa articolo)
    {
        Inventario.Model.ListaStampa e = null;
        using (LibreriaDBContext ctx = new())
        {
            var giac = ctx.giacenze.FirstOrDefault(x => x.Id == articolo.Id);
            if (giac != null)
            {
                e = new ();
                e.QuantitaInventariata = giac.QuantitaInventariata;
                e.StatoInventario = giac.StatoInventario;

                // Looked up by the row's IdArticolo; if the item is missing, the flag stays null.
                var x= ctx.articoli.FirstOrDefault(x => x.Id == articolo.IdArticolo);
                if (x != null)
                    e.swMaterialeInvenduto=x.swMaterialeInvenduto;
            }
        }
        return e;
    }

    /// <summary>
    /// Null or empty descriptions leave the stored ones unchanged, and a missing item makes the
    /// method do nothing. A nonzero importo1 becomes the price in each of six fixed departments;
    /// zero leaves all prices untouched.
    /// </summary>
    internal void AggiornaMeldalia(int id, string descrizione1, string descrizione2, decimal importo1)
    {
        using (LibreriaDBContext ctx = new())
        {
            //cerco articolo
            var art=ctx.articoli.FirstOrDefault(x => x.Id == id);
            if(art != null)
            {
                //aggiorno descrizioni
                if (!string.IsNullOrEmpty(descrizione1))
                    art.Descrizione = descrizione1;
                if (!string.IsNullOrEmpty(descrizione2))
                    art.DescrizioneAnalitica = descrizione2;

                ctx.SaveChanges();

                //aggiorno in tutti i reparti il prezzo
                if (importo1 != 0)
                {
                    // Each call uses its own context and saves on its own, so a failure partway
                    // leaves the descriptions and the earlier departments already stored.
                    AggiornaReparto(art.Id, 114,importo1);
                    AggiornaReparto(art.Id, 95, importo1);
                    AggiornaReparto(art.Id, 64, importo1);
                    AggiornaReparto(art.Id, 65, importo1);
                    AggiornaReparto(art.Id, 52, importo1);
                    AggiornaReparto(art.Id, 81, importo1);
                }
            }
        }
    }

    /// <summary>
    /// Sets the item's price in one department, creating the servizireparti row when none exists.
    /// </summary>
    void AggiornaReparto(int idarticolo, int idreparto,decimal importo)
    {
        using (LibreriaDBContext ctx = new())
        {
            var x = ctx.servizireparti.FirstOrDefault(x => x.IdServizio == idarticolo && x.IdReparto == idreparto);
            if (x == null)
            {
                x=new servizireparti();
                x.IdStrutturaRicettiva=1;
                x.IdReparto = idreparto;
                x.IdServizio = idarticolo;
            }

            x.Prezzo = importo;
            // A row created above still has the default Id 0 and is added here; a loaded row is
            // already tracked, so saving is enough.
            if(x.Id==0)
                ctx.servizireparti.Add(x);
            
            ctx.SaveChanges();
        }
    }
}
