/*
 * Reads customers and channels from the database into model collections and deletes the
 * interfacing rows of a booking. Each method opens and disposes its own LibreriaDBContext, so
 * calls share no state.
 */
using Libreria;
using Libreria.DataContext;
using Libreria.Enums;
using Libreria.Model;
using Arrivi;
using Arrivi.Model;
using System;
using System.Collections.Generic;
using System.Linq;
using Microsoft.EntityFrameworkCore;
using System.Collections.ObjectModel;
using WS;

namespace Arrivi.DataAccess
{
    public partial class ArriviProvider
    {
        internal Model.Prenotazioni GetDatiPrenotazione(int idprenotazione, DateTime DataArriviFiltro)
        {
            // Passes false as the third argument to the three-argument overload, which does the
            // actual work.
            return GetDatiPrenotazione(idprenotazione, DataArriviFiltro, false);

        }
        private void rimuoviinterfacciamentiurw(int idprenotazione)
        {
            using (LibreriaDBContext db = new LibreriaDBContext())
            {
                // The join keeps only interfacing rows whose booking exists and has this id.
                // ToList loads them before the loop removes them from the context.
                var list = db.interfacciamenti.Join(db.prenotazioni, interfacciamenti => interfacciamenti.IdPrenotazione, prenotazioni => prenotazioni.Id, (interfacciamenti, prenotazioni) => new { interfacciamenti, prenotazioni })
                        .Where(h => h.prenotazioni.Id == idprenotazione)
                        .Select(h => h.interfacciamenti).ToList();

                foreach (interfacciamenti i in list) { db.Remove(i); }

                // Nothing is deleted in the database until this save runs on the same context.
                GestioneDB.Salvadati(db);

            }
        }



        internal ObservableCollection<Clifor> GetClifor()
        {
            ObservableCollection<Clifor> obj = new ObservableCollection<Clifor>();
            using (LibreriaDBContext db = new LibreriaDBContext())
            {
                // Only customers with a non-null htlTipoCliente and a matching anagrafica row are
                // kept, and RagionprineVane is taken from the anagrafica side.
                var list = db.clifor.Join(db.anagrafica, TClifor => TClifor.IdAnagrafica, TAnag => TAnag.Id, (TClifor, TAnag) => new { TClifor, TAnag }).Where(h => h.TClifor.htlTipoCliente != null).Select(h => new { h.TClifor, h.TAnag.RagionprineVane }).ToList();

                foreach (var v in list)
                {
                    Clifor m = new Clifor();
                    GestioneDB.CopiaProprieta(v.TClifor, m);
                    // Set after the property copy, because the name comes from the joined
                    // anagrafica row.
                    m.RagionprineVane = v.RagionprineVane;
                    obj.Add(m);

                }
            }

            return obj;
        }
        internal ObservableCollection<Canali> GetCanali(string tipo)
        {
            ObservableCollection<Canali> obj = new ObservableCollection<Canali>();

            // A blank first entry means the result always has one more item than there are
            // matching channels. Two channels of the type give three items, and none gives only
            // the blank one.
            obj.Add(new Canali());

            using (LibreriaDBContext db = new LibreriaDBContext())
            {
                var list = (from x in db.canali where x.Tipo == tipo select x).ToList();
                foreach (canali c in list)
                {
                    Canali m = new Canali();
                    GestioneDB.CopiaProprieta(c, m);
                    obj.Add(m);
                }

                return obj;
            }
        }
    }
}
