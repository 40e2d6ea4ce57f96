/*
 * Reads and writes activity sectors, taxonomy link rows and companies through LibreriaDBContext,
 * opening a new context in each method. Reads copy database entities into model objects with
 * CopiaProprieta and return them in ObservableCollections. AggiornaRaccordo inserts a link when
 * its Id is 0 and otherwise updates the stored row, then writes the saved Id back to the caller's
 * object. LeggiRaccordi calls AggiornaRaccordi for the year before it queries. LeggiAzienda loads
 * a company and then fills in its anagrafica and RagionprineVane.
 */
using System.Collections.Generic;
using System.Collections.ObjectModel;
using System.Linq;
using Libreria;
using Libreria.Model;
using Libreria.DataContext;
using Controlli;
using System.Windows;
using LibreriaContabilita;
using static Libreria.GestioneDB;
using BilancioCEE.Model;
using Raccorditassonomia = LibreriaContabilita.Model.Raccorditassonomia;
using Main;

namespace BilancioCEE.DataAccess
{
    public partial class BilancioCEEProvider
    {
        internal ObservableCollection<Settoriattivita> LeggiAttivita()
        {
            ObservableCollection<Settoriattivita> ListaAttivita = new ObservableCollection<Settoriattivita>();

            using (var db = new LibreriaDBContext())
            {

                // Each sector gets two link lists: listacee holds links whose TipoRaccordo is null
                // or "B", and listani holds those with "N". A link with any other TipoRaccordo
                // goes into neither list.
                var listaatt = from c in db.settoriattivita select new { att = c, listacee = db.raccorditassonomia.Where(Tcee => Tcee.IdSettoreAttivita == c.Id && (Tcee.TipoRaccordo == null || Tcee.TipoRaccordo == "B")).ToList(), listani = db.raccorditassonomia.Where(Tcee => Tcee.IdSettoreAttivita == c.Id && Tcee.TipoRaccordo == "N").ToList() };

                // The query is enumerated here, so this loop must stay inside the using block
                // while db is open.
                foreach (var attivita in listaatt)
                {
                    Settoriattivita Tatt = new Settoriattivita();
                    Tatt.Id = attivita.att.Id;
                    Tatt.Codice = attivita.att.Codice;
                    Tatt.Descrizione = attivita.att.Descrizione;
                    Tatt.swPredefinito = attivita.att.swPredefinito;
                    // ListaCEE and ListaNI are always created, so a sector with no links gets
                    // empty lists rather than null.
                    Tatt.ListaCEE = new ObservableCollection<Raccorditassonomia>();
                    foreach (var ll in attivita.listacee)
                    {
                        Raccorditassonomia Traccordo = new Raccorditassonomia();
                        CopiaProprieta(ll, Traccordo);
                        Tatt.ListaCEE.Add(Traccordo);
                    }
                    Tatt.ListaNI = new ObservableCollection<Raccorditassonomia>();
                    foreach (var ll in attivita.listani)
                    {
                        Raccorditassonomia Traccordo = new Raccorditassonomia();
                        CopiaProprieta(ll, Traccordo);
                        Tatt.ListaNI.Add(Traccordo);
                    }

                    ListaAttivita.Add(Tatt);
                }

            }
                return ListaAttivita;
        }

        internal ObservableCollection<LibreriaContabilita.Model.Raccorditassonomia> LeggiRaccordi(int idtassonomia, int esercizio)
        {
            // AggiornaRaccordi runs before the query, so the returned list includes whatever it
            // changes for that year. It also runs when esercizio is 0.
            LibreriaContabilita.Varie.AggiornaRaccordi(esercizio);
            ObservableCollection<LibreriaContabilita.Model.Raccorditassonomia> ListaCEE = new ObservableCollection<LibreriaContabilita.Model.Raccorditassonomia>();

            using (var db = new LibreriaDBContext())
            {

                // An esercizio of 0 turns off the year filter: idtassonomia 3 with esercizio 0
                // returns the links of taxonomy 3 for every year.
                var raccordi = from c in db.raccorditassonomia where c.IdTassonomia == idtassonomia && (esercizio == 0 || c.Esercizio == esercizio) select new {  rigobilancio = c };

                foreach (var raccordo in raccordi.ToList())
                {
                    Raccorditassonomia Traccordo = new Raccorditassonomia();
                    CopiaProprieta(raccordo.rigobilancio, Traccordo);

                    ListaCEE.Add(Traccordo);
                }

            }
            return ListaCEE;
        }

        internal void CancellaRaccordi(int idtassonomia)
        {
            using (var db = new LibreriaDBContext())
            {
                // Only the Ids are selected, and each entity is then loaded again by Id and
                // removed.
                var ld = from c in db.raccorditassonomia where c.IdTassonomia == idtassonomia select new { c.Id };
                foreach (var item in ld.ToList())
                {
                    var ldb = db.raccorditassonomia.First(x => x.Id == item.Id);
                    db.raccorditassonomia.Remove(ldb);
                    // Salvadati runs after every single removal, so each deletion is saved on its
                    // own before the next row is handled.
                    Salvadati(db);
                }

            }
        }

        internal void AggiornaRaccordo(LibreriaContabilita.Model.Raccorditassonomia itemdarec)
        {
            using (var db = new LibreriaDBContext())
            {

                Libreria.Model.raccorditassonomia itemdb = null;

                // An Id of 0 marks a link that is not yet stored and must be inserted.
                if (itemdarec.Id == 0)
                    itemdb = new raccorditassonomia();
                else
                    itemdb = db.raccorditassonomia.FirstOrDefault(z => z.Id == itemdarec.Id);

                CopiaProprieta(itemdarec, itemdb);

                if (itemdarec.Id == 0)
                    db.raccorditassonomia.Add(itemdb);

                // The generated Id is copied back only when Salvadati returns true. After a failed
                // insert, itemdarec.Id stays 0, so a later call inserts the link again.
                var res = Salvadati(db);
                if (res == true)
                    itemdarec.Id = itemdb.Id;
            }
        }

        internal Model.Aziende LeggiAzienda(int idazienda)
        {
            var azienda = new BilancioCEE.Model.Aziende();
            using (var db = new LibreriaDBContext())
            {

                var laz = from c in db.aziende where c.Id == idazienda select new { azienda = c };
                // Only the first match is copied; with no match the company keeps bridator default
                // values, including IdAnagrafica.
                foreach (var item in laz.ToList())
                {
                    CopiaProprieta(item.azienda, azienda);
                    // The entity's Studio value is set on IdStudio after the property copy.
                    azienda.IdStudio = item.azienda.Studio;
                    break;
                }
            }
            // The anagrafica is read after the context is disposed. It uses IdAnagrafica, which
            // holds the default value when no company matched.
            azienda.Anagrafica = GestioneAnagrafica.DataAccess.GestioneAnagraficaProvider.GetAnagrafica(azienda.IdAnagrafica);
            azienda.RagionprineVane = azienda.Anagrafica.RagionprineVane;
            return azienda;
        }
    }
}
