/*
 * Manages storage-location (deposito) records for the current company
 * (InfoGlobali.IdAziendaCorrente): it lists them, inserts or updates them, deletes them, lists
 * that company's activities, and merges one location into another. The constructor fills a shared
 * list of color entries from WPF's named brushes. GetDeposito and Aggiorna both use that list to
 * turn the color name stored in the database into an entry of the list, and back again. Every
 * method opens and disposes its own LibreriaDBContext, so no database state is kept between calls.
 */
using Deposito.Model;
using Libreria;
using Libreria.DataContext;
using Libreria.GestioneTabelle;
using System.Collections.Generic;
using System.Collections.ObjectModel;
using System.Linq;
using System.Windows.Media;
using aTable = Libreria.Model.deposito;

namespace Deposito.DataAccess;
public class DepositoProvider
{
    /// <summary>
    /// Built once per provider. GetDeposito assigns entries of this list, not copies, to
    /// ColoreHaccp, so a view bound to GetCaricaColoriZENRELOR can match a deposit's color by
    /// reference.
    /// </summary>
    private ObservableCollection<Tabelle> ListaColori = new();

    public DepositoProvider()
    {
        // Each public static property of Brushes is a named color, so the property name becomes
        // the Descrizione that is compared with the stored color column.
        foreach (var item in typeof(Brushes).GetProperties())
            ListaColori.Add(new Tabelle() { Descrizione = item.Name });
        // Index 0 holds an entry with no description set, which gives a no-color choice ahead of
        // the named colors.
        ListaColori.Insert(0, new Tabelle());
    }

    /// <summary>
    /// Returns the shared list itself, so any change the caller makes is also seen by the color
    /// lookups in GetDeposito and Aggiorna.
    /// </summary>
    public ObservableCollection<Tabelle> GetCaricaColoriZENRELOR()
    {
        return ListaColori;
    }

    public ObservableCollection<Model.Deposito> GetDeposito()
    {
        ObservableCollection<Model.Deposito> coll = new();

        coll.Clear();
        List<aTable> ltable;
        Model.Deposito item;
        using (LibreriaDBContext db = new())
        {
            // The join keeps only rows of the current company. ToList runs the query while the
            // context is still open, because the context is disposed at the end of the using
            // block.
            ltable = (
                from depositi in db.deposito
                join azienda in db.aziende
                 on depositi.IdAziende equals azienda.Id
                where azienda.Id == InfoGlobali.IdAziendaCorrente
                select depositi
                ).ToList();
            // Each entity is copied field by field into a new model object, so callers never hold
            // entities tracked by the disposed context.
            foreach (aTable itemdatrasf in ltable)
            {
                item = new Model.Deposito();
                item.Id = itemdatrasf.Id;
                item.Codice = itemdatrasf.Codice;
                item.Descrizione = itemdatrasf.Descrizione;
                item.IdAziendeAttivita = itemdatrasf.IdAziendeAttivita;
                item.swHtlIncidenzaColazione = itemdatrasf.swHtlIncidenzaColazione;
                item.swHtlIncidenzaPranzo = itemdatrasf.swHtlIncidenzaPranzo;
                item.swHtlIncidenzaCena = itemdatrasf.swHtlIncidenzaCena;
                item.swDepositoPrincipale = itemdatrasf.swDepositoPrincipale;
                item.swDepositoMateriePrime = itemdatrasf.swDepositoMateriePrime;
                item.swDepositoSemilavorati = itemdatrasf.swDepositoSemilavorati;
                item.sianCapacita = itemdatrasf.sianCapacita;
                item.Reparto01 = itemdatrasf.Reparto01;
                item.Reparto02 = itemdatrasf.Reparto02;
                item.Reparto03 = itemdatrasf.Reparto03;
                item.Reparto04 = itemdatrasf.Reparto04;
                item.Reparto05 = itemdatrasf.Reparto05;
                item.Reparto06 = itemdatrasf.Reparto06;
                item.Reparto07 = itemdatrasf.Reparto07;
                item.Reparto08 = itemdatrasf.Reparto08;
                item.Reparto09 = itemdatrasf.Reparto09;
                item.Reparto10 = itemdatrasf.Reparto10;
                item.HaccpProcedura = itemdatrasf.HaccpProcedura;
                item.HaccpScheda = itemdatrasf.HaccpScheda;
                item.DataFineUtilizzo = itemdatrasf.DataFineUtilizzo;
                item.IdDeposito = itemdatrasf.IdDeposito;
                item.Sigla = itemdatrasf.Sigla;
                item.RilevazioneTemperatura = itemdatrasf.RilevazioneTemperatura;
                // The database stores only the color name. It is mapped back to the shared entry
                // by exact, case-sensitive string comparison, and a name not in the list gives
                // null.
                item.ColoreHaccp = ListaColori.FirstOrDefault(x => x.Descrizione == itemdatrasf.ColoreHaccp);
                item.LocaleSanificare = itemdatrasf.LocaleSanificare;
                coll.Add(item);
            }
        }

        return coll;
    }

    /// <summary>
    /// When nuovo is true a new row is inserted, otherwise the row with the same Id is updated.
    /// Either way the row is tied to the current company, and the result of GestioneDB.Salvadati is
    /// returned.
    /// </summary>
    public bool Aggiorna(Model.Deposito itemdarec, bool nuovo)
    {
        using (LibreriaDBContext db = new())
        {
            aTable rec = null;
            if (nuovo)
            {
                rec = new aTable();
            }
            else
                rec = db.deposito.FirstOrDefault(z => z.Id == itemdarec.Id);

            rec.aziende = db.aziende.FirstOrDefault(a => a.Id == InfoGlobali.IdAziendaCorrente);
            rec.Codice = itemdarec.Codice;
            rec.Descrizione = itemdarec.Descrizione;
            rec.IdAziendeAttivita = (int)itemdarec.IdAziendeAttivita;
            rec.swHtlIncidenzaColazione = itemdarec.swHtlIncidenzaColazione;
            rec.swHtlIncidenzaPranzo = itemdarec.swHtlIncidenzaPranzo;
            rec.swHtlIncidenzaCena = itemdarec.swHtlIncidenzaCena;
            rec.swDepositoPrincipale = itemdarec.swDepositoPrincipale;
            rec.swDepositoMateriePrime = itemdarec.swDepositoMateriePrime;
            rec.swDepositoSemilavorati = itemdarec.swDepositoSemilavorati;
            rec.sianCapacita = itemdarec.sianCapacita;
            rec.Reparto01 = itemdarec.Reparto01;
            rec.Reparto02 = itemdarec.Reparto02;
            rec.Reparto03 = itemdarec.Reparto03;
            rec.Reparto04 = itemdarec.Reparto04;
            rec.Reparto05 = itemdarec.Reparto05;
            rec.Reparto06 = itemdarec.Reparto06;
            rec.Reparto07 = itemdarec.Reparto07;
            rec.Reparto08 = itemdarec.Reparto08;
            rec.Reparto09 = itemdarec.Reparto09;
            rec.Reparto10 = itemdarec.Reparto10;
            rec.HaccpProcedura = itemdarec.HaccpProcedura;
            rec.HaccpScheda = itemdarec.HaccpScheda;
            rec.DataFineUtilizzo = itemdarec.DataFineUtilizzo;
            rec.IdDeposito = itemdarec.IdDeposito;
            rec.Sigla = itemdarec.Sigla;
            rec.RilevazioneTemperatura = itemdarec.RilevazioneTemperatura;
            // When the model has no color, the column is left untouched, so an update never clears
            // a stored color.
            if (itemdarec.ColoreHaccp != null)
                rec.ColoreHaccp = ListaColori.FirstOrDefault(x => x.Descrizione == itemdarec.ColoreHaccp.Descrizione).Descrizione;
            rec.LocaleSanificare = itemdarec.LocaleSanificare;
            // Only a new entity needs Add. A row loaded through this context is already tracked,
            // so its changed properties are saved without it.
            if (nuovo) db.deposito.Add(rec);
            var ok = GestioneDB.Salvadati(db);
            if (ok)
            {
                // When the key still reads 0 after a successful save, the row is deleted and
                // inserted again, with a save after each step, and only then is its Id read.
                if (rec.Id == 0) //Fix per caricare l'ID dopo la insert
                {
                    db.deposito.Remove(rec);
                    db.SaveChanges();

                    db.deposito.Add(rec);
                    db.SaveChanges();
                }
                // Copying the key back lets the caller's object refer to the stored row, so it can
                // later be passed with nuovo false and be updated rather than inserted again.
                itemdarec.Id = rec.Id;
            }
            return ok;
        }
    }

    public bool Cancella(Model.Deposito itemdacanc)
    {
        using (LibreriaDBContext db = new())
        {
            // When no row has this Id, nothing is marked for removal.
            var rec = db.deposito.FirstOrDefault(z => z.Id == itemdacanc.Id);

            if (rec != null)
            {
                db.deposito.Remove(rec);
            }
            // A missing record is not an error; the save still runs and bridator result is returned.
            return GestioneDB.Salvadati(db);
        }
    }

    internal ObservableCollection<Model.Aziendeattivita> GetAttivita()
    {
        ObservableCollection<Model.Aziendeattivita> tabaatt = new();
        Model.Aziendeattivita att = new();
        // The list starts with a blank entry as an empty choice. For example, with two company
        // activities of which one is flagged non-accounting, three items are returned.
        tabaatt.Add(att);
        List<Libreria.Model.aziendeattivita> ltable;
        using (LibreriaDBContext db = new())
        {
            // A null swAttivitaNoContabile counts the same as false, so only activities explicitly
            // flagged true are left out.
            ltable = (
                from attivita in db.aziendeattivita
                join azienda in db.aziende
                 on attivita.IdAziende equals azienda.Id
                where azienda.Id == InfoGlobali.IdAziendaCorrente
                && (attivita.swAttivitaNoContabile == null || attivita.swAttivitaNoContabile == false)
                select attivita
                ).ToList();
            foreach (var itemdatrasf in ltable)
            {
                att = new Model.Aziendeattivita();
                att.Id = itemdatrasf.Id;
                att.Codice = itemdatrasf.Codice;
                att.Descrizione = itemdatrasf.Descrizione;
                tabaatt.Add(att);
            }
        }
        return tabaatt;
    }

    /// <summary>
    /// Moves every reference to deposit idelementodaaccorpare onto idelementonuovo and then deletes
    /// the old deposit. For example, Accorpa(7, 3) changes every article whose preferred deposit is
    /// 7 to 3, and does the same for stock, temperature, department and movement rows, before
    /// deleting deposit 7.
    /// </summary>
    internal void Accorpa(int idelementodaaccorpare, int idelementonuovo)
    {
        using var db = new LibreriaDBContext();
        // First throws when the deposit does not exist, and this happens before any row is
        // changed.
        var rec = db.deposito.First(x => x.Id == idelementodaaccorpare);
        var righeda = db.articoli.Where(tarticoli => tarticoli.IdDepositoPreferenziale == idelementodaaccorpare);
        // Enumerating each query loads and tracks its rows. The reassignments stay in memory until
        // the SaveChanges below.
        foreach (var item in righeda)
        {
            item.IdDepositoPreferenziale = idelementonuovo;
        }
        var righeda2 = db.articolideposito.Where(tartdep => tartdep.IdDeposito == idelementodaaccorpare);
        foreach (var item in righeda2)
        {
            item.IdDeposito = idelementonuovo;
        }
        // Deposits whose own IdDeposito points at the merged one are repointed as well.
        var righeda3 = db.deposito.Where(tdep => tdep.IdDeposito == idelementodaaccorpare);
        foreach (var item in righeda3)
        {
            item.IdDeposito = idelementonuovo;
        }
        var righeda4 = db.depositotemperature.Where(tdeptemp => tdeptemp.IdDeposito == idelementodaaccorpare);
        foreach (var item in righeda4)
        {
            item.IdDeposito = idelementonuovo;
        }
        var righeda5 = db.reparti.Where(treparti => treparti.Deposito == idelementodaaccorpare);
        foreach (var item in righeda5)
        {
            item.Deposito = idelementonuovo;
        }
        var righeda6 = db.movimentimagazzino.Where(tmovmag => tmovmag.IdDeposito == idelementodaaccorpare);
        foreach (var item in righeda6)
        {
            item.IdDeposito = idelementonuovo;
        }
        // Movements reference a deposit through two separate columns, so IdDepositoCollegato is
        // repointed separately from IdDeposito.
        var righeda7 = db.movimentimagazzino.Where(tmovmag => tmovmag.IdDepositoCollegato == idelementodaaccorpare);
        foreach (var item in righeda7)
        {
            item.IdDepositoCollegato = idelementonuovo;
        }
        var righeda8 = db.movimentimagazzinoarticoli.Where(tmovart => tmovart.IdDeposito == idelementodaaccorpare);
        foreach (var item in righeda8)
        {
            item.IdDeposito = idelementonuovo;
        }
        var righeda9 = db.raccordihotelmovimenti.Where(traccmov => traccmov.IdDepositoScarico == idelementodaaccorpare);
        foreach (var item in righeda9)
        {
            item.IdDepositoScarico = idelementonuovo;
        }

        // The reassignments are saved before the delete, so the removed deposit is no longer
        // referenced by any of the rows changed above.
        db.SaveChanges();
        db.deposito.Remove(rec);
        db.SaveChanges();
    }
}
