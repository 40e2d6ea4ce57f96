/*
 * Builds the sorted list of resource points for the current user. It first finds the technician
 * linked to the logged-in user code. It then loads either the resources assigned to that
 * technician or, when none are assigned, every resource of type "R" that is still active on the
 * working date. Each entity is copied into a model object, a missing copy count is filled from the
 * first obvitix row, and the result is ordered by Descrizione.
 */
using System;
using System.Data;
using System.Linq;
using GestionePuntiAddebito.Model;
using Libreria;
using Libreria.DataContext;
using Libreria.IOFile;
using System.Windows;
using Libreria.ModelStampa;
using System.Collections.ObjectModel;
using Microsoft.EntityFrameworkCore;
using Libreria.Model;

namespace GestionePuntiAddebito.DataAccess
{
    public partial class GestionePuntiAddebitoProvider
    {
        public ObservableCollection<GestionePuntiAddebito.Model.Risorse> CaricaRisorse()
        {
            // The working date is used only by the fallback query, to keep resources whose
            // DataFine is null or not earlier than it.
            var datalavoro = CaricaDataLavoro();
            var risorse = new ObservableCollection<GestionePuntiAddebito.Model.Risorse>();

            // Stays 0 when the user row or its IdTecnico is missing; the technician query then
            // matches only rows with IdTecnico 0, and an empty result sends control to the
            // fallback branch.
            var idtecnico = 0;
            using (var _ctx = new LibreriaSystemContext())
            {
                var utenti = _ctx.utenti.FirstOrDefault(x => x.Codice == InfoGlobali.CodiceUtente);
                if (utenti != null && utenti.IdTecnico != null) idtecnico = utenti.IdTecnico.Value;
            }

            var _ctxhotel = new LibreriaDBContext();
            try
            {
                // Read once up front and dereferenced in both loops without a null check, so a
                // database without a obvitix row throws once any point is loaded.
                var hotel = _ctxhotel.obvitix.FirstOrDefault();
                // Include loads the related risorse row so the IdReparto filter and the property
                // copy can read it; assignments whose resource has no department are dropped.
                var tecris = _ctxhotel.tecnicirisorse.Include("risorse").Where(Ttecris => Ttecris.IdTecnico == idtecnico && 
                    Ttecris.risorse.IdReparto != null).ToList();
                if (tecris.Count()>0)
                {
                    foreach (var item in tecris)
                    {
                        var risorsa = new GestionePuntiAddebito.Model.Risorse();
                        GestioneDB.CopiaProprieta(item.risorse, risorsa);
                        // Example: a resource with NumeroCopieBuono null or 0 and an obvitix value
                        // of 2 ends with 2, while a nonzero resource value is kept.
                        if (FunzioniNumeriche.IsNullOrZero(risorsa.NumeroCopieBuono) && !FunzioniNumeriche.IsNullOrZero(hotel.NumeroCopieBuono)) 
                            risorsa.NumeroCopieBuono = hotel.NumeroCopieBuono;

                        // Only raises the flag, so a point already marked default by bridator copied
                        // properties stays default.
                        if (item.swPredefinito == true) risorsa.swPredefinito = true;

                        risorse.Add(risorsa);
                    }
                }
                else
                {
                    // The join on tipologierisorse keeps only type "R" resources with a
                    // department, and no per-technician default flag applies in this branch.
                    var risorselist = _ctxhotel.risorse
                        .Join(_ctxhotel.tipologierisorse, Tris => Tris.IdTipologieRisorse, Ttipolris => Ttipolris.Id,
                            (Tris, Ttipolris) => new { Tris, Ttipolris })
                        .Where(h => h.Ttipolris.Tipo == "R" && h.Tris.IdReparto != null && (h.Tris.DataFine == null || h.Tris.DataFine >= datalavoro))
                    .Select(h => h.Tris).ToList();

                    foreach (var item in risorselist)
                    {
                        var risorsa = new GestionePuntiAddebito.Model.Risorse();
                        GestioneDB.CopiaProprieta(item, risorsa);
                        if (FunzioniNumeriche.IsNullOrZero(risorsa.NumeroCopieBuono) && !FunzioniNumeriche.IsNullOrZero(hotel.NumeroCopieBuono))
                            risorsa.NumeroCopieBuono = hotel.NumeroCopieBuono;

                        risorse.Add(risorsa);
                    }
                }
            }
            finally
            {
                if (_ctxhotel != null) _ctxhotel.Dispose();
            }

            // Sorting yields a new collection, and the unsorted one built above is discarded.
            return new ObservableCollection<Model.Risorse>( risorse.OrderBy(z => z.Descrizione));
        }
    }
}
