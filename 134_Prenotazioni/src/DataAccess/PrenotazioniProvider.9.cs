/*
 * Moves booking resources and their components from one booking line to another inside a single
 * database context, and reconciles the charges attached to each moved component. For every
 * component, charges tied to booking charges on the source line are removed if no till is set and
 * relinked if one is. Relinking uses the caller's old and new booking charge lists. Changes are
 * saved after each component and again after each resource. Guest charges are refreshed for
 * components marked present through AggiornaAddebitiOspite.
 */
using System.Collections.Generic;
using System.Linq;
using System.Collections.ObjectModel;
using System.Windows;

using Microsoft.EntityFrameworkCore;
using Libreria.DataContext;
using Libreria;
using Libreria.Model;
using Planning.DataAccess;
using Planning.Model;
using Prenotazioni.Model;
using GestioneAnagrafica.Model;
using System.Windows.Documents;
using System.Windows.Controls;
using System.Windows.Controls.Primitives;
using Microsoft.Data.SqlClient;
using LibreriaWS;
using GestioneAnagrafica.DataAccess;
using System.Data;
using GestioneAnagrafica;

namespace Prenotazioni.DataAccess
{
    public partial class PrenotazioniProvider
    {
        /// <summary>
        /// Moves each passed resource, with bridator components, from booking line idorigine to
        /// iddestinazione. Charges open on the old line are deleted, charges already rung up at the
        /// till are relinked, and guest charges are refreshed for each component marked present.
        /// </summary>
        internal void SpostamentiDettaglio(ObservableCollection<Prenotazionirisorse> listarisorsepassate, int idorigine, int iddestinazione, ObservableCollection<Prenotazioniaddebiti> listaaddebitivecchi, ObservableCollection<Prenotazioniaddebiti> listaaddebitinuovi)
        {
            // One context tracks every entity loaded below, so the edits to the resource,
            // components and charges are saved together by GestioneDB.Salvadati.
            using (var DNROC = new LibreriaDBContext())
            {
                foreach (var item in listarisorsepassate)
                {
                    // The resource is joined with bridator current booking line, so prendett keeps the
                    // source line after the resource is moved.
                    var risorsadettaglio = (from Tris in DNROC.prenotazionirisorse
                                 join Tprendett in DNROC.prenotazionidettaglio on Tris.IdPrenotazioniDettaglio equals Tprendett.Id
                                 where Tris.Id == item.Id
                                 select new { PrenotazioneRisorsa = Tris, prenotazionidettaglio = Tprendett }).ToList().FirstOrDefault();
                    var itemr = risorsadettaglio.PrenotazioneRisorsa;
                    var prendett = risorsadettaglio.prenotazionidettaglio;
                    if (itemr != null)
                        itemr.IdPrenotazioniDettaglio = iddestinazione;

                    // Components are loaded with their component entity and ordered by component
                    // id, so the row numbers in righerif follow that order.
                    var lista = DNROC.prenotazionicomponentirisorse
                        .Include("prenotazionicomponenti")
                        .Where(z => z.IdPrenotazioniRisorse == itemr.Id)
                        .OrderBy(o => o.IdPrenotazioniComponenti)
                        .ToList();
                    // righerif is a 1-based counter: the first component in id order gets 1, the
                    // second 2, and so on.
                    int righerif = 0;
                    foreach (var itemc in lista)
                    {                        
                        righerif++;
                        // The component follows its resource onto the destination line.
                        itemc.prenotazionicomponenti.IdPrenotazioniDettaglio = iddestinazione;

                        // Ids to remove are collected first and removed only after the loop over
                        // listaaddebiti ends.
                        var listadadelete = new List<int>();
                        //la prendo direttamente dal database anzichè prenderla per riferimento
                        var listaaddebiti = (from taddebiti in DNROC.addebiti
                                             from Tprenaddebiti in DNROC.prenotazioniaddebiti.Where(x => x.Id == taddebiti.IdPrenotazioniAddebiti).DefaultIfEmpty()
                                             where taddebiti.IdPrenotazioniComponenti == itemc.prenotazionicomponenti.Id
                                             select new { addebiti = taddebiti, prenotazioniaddebiti = Tprenaddebiti }).ToList();
                        // The left join yields a null booking charge for unlinked charges, and
                        // those match neither branch and stay as they are. Charges whose booking
                        // charge sits on a line other than idorigine are also left alone.
                        foreach (var itema in listaaddebiti)
                        {
                            if (itema.prenotazioniaddebiti != null &&
                                DNROC.prenotazionidettaglio.FirstOrDefault(z => z.Id == itema.prenotazioniaddebiti.IdPrenotazioniDettaglio).Id == idorigine && 
                                itema.addebiti.IdCassa == null)
                                listadadelete.Add(itema.addebiti.Id);
                            else if (itema.prenotazioniaddebiti != null &&
                                DNROC.prenotazionidettaglio.FirstOrDefault(z => z.Id == itema.prenotazioniaddebiti.IdPrenotazioniDettaglio).Id == idorigine && 
                                itema.addebiti.IdCassa != null)
                            {                            
                                //aggiorno idprenotazioniaddebiti col nuovo                        
                                var oldaddebito = listaaddebitivecchi.FirstOrDefault(x => x.Id == itema.prenotazioniaddebiti.Id);
                                // If the booking charge is not in listaaddebitivecchi, the charge
                                // keeps its link. Example: old Id 12 with NewId 30 relinks to 30.
                                // With NewId 0, it keeps Id 12 only when listaaddebitinuovi also
                                // holds Id 12.
                                if (oldaddebito != null)
                                {
                                    // Se è un nuovo movimento NEW_ID!=0
                                    if (oldaddebito.NewId != 0)
                                        itema.addebiti.IdPrenotazioniAddebiti = oldaddebito.NewId;
                                    else
                                    {
                                        // Se è un movimento esistente
                                        var newaddebito = listaaddebitinuovi.FirstOrDefault(x => x.Id == itema.prenotazioniaddebiti.Id);
                                        if (newaddebito != null)
                                            itema.addebiti.IdPrenotazioniAddebiti = newaddebito.Id;
                                    }
                                }
                            }
                        }

                        // Only charges with no till on the source line are removed.
                        foreach (var idaddebitodacancellare in listadadelete)
                        {
                            var adddel = DNROC.addebiti.First(x => x.Id == idaddebitodacancellare);
                            DNROC.addebiti.Remove(adddel);
                        }


                        // Saving here stores the component move and the removed charges before the
                        // guest charges are refreshed.
                        GestioneDB.Salvadati(DNROC);

                        // A null swPresente counts as not present, so no guest charges are
                        // refreshed for it.
                        if (itemc.prenotazionicomponenti.swPresente.GetValueOrDefault())
                        {
                            // This query runs when it is enumerated, and it lists every booking
                            // charge now on the destination line.
                            var listaaddebitiospite = DNROC.prenotazioniaddebiti
                                .Where(Tpa => Tpa.IdPrenotazioniDettaglio == iddestinazione)
                                .Select(Tpa => new { Tpa.Id });
                            foreach (var itemp in listaaddebitiospite)
                            {
                                // Each destination booking charge is refreshed with the source
                                // line id, the component id and the component's row number.
                                AggiornaAddebitiOspite(prendett.Id, itemc.prenotazionicomponenti.Id, righerif, itemp.Id);
                            }
                        }
                    }

                    // This save also stores the resource's new line id when the resource has no
                    // components.
                    GestioneDB.Salvadati(DNROC);
                }
            }
        }
    }
}
