/*
 * Carries each employee's yearly personal data forward from the closing year to the next year for
 * one company. ChiusuraAnagrafica lists the people linked to the company through employment
 * relations. For each person with a closing-year record, it deletes any record already present for
 * the following year, along with that record's dependants. It then copies the old record and its
 * dependants into model objects and turns those copies into new database entities. Changes are
 * saved per employee, and a text log naming the duplicated employees is returned.
 */
using ChiusureAnnuali.Model;
using Libreria;
using Libreria.DataContext;
using System.Collections.Generic;
using System.Collections.ObjectModel;
using System.Linq;

namespace ChiusureAnnuali.DataAccess
{
    public partial class ChiusureAnnualiProvider
    {
        /// <summary>
        /// Returns one line per employee whose data was duplicated, or an empty string when none
        /// were; model.Messaggio receives each employee's name as the loop advances.
        /// </summary>
        internal string ChiusuraAnagrafica(int idazienda, int annocorrente, VVModel.ChiusureAnnualiVVM model)
        {
            var annovecchio = (short)(annocorrente);
            // Example: annocorrente 2023 copies records with AnnoDecorrenza 2023 into new ones
            // with AnnoDecorrenza 2024.
            var annonuovo = (short)(annovecchio + 1);
            var txtTitolo = string.Empty;
            using (var _context = new LibreriaDBContext())
            {
                // A person with several employment relations at the company comes back once per
                // relation; Distinct on the id and name pairs, then ordering by id, leaves any
                // repeats next to each other.
                var datianagraficielenco = (from x in _context.anagrafica
                                            join y in _context.rapportilavoro on x.Id equals y.IdAnagrafica
                                            where y.IdAzienda == idazienda
                                            select new 
                                            {
                                                idanagrafica = x.Id,
                                                ragione = x.RagionprineVane
                                            }
                  ).ToList().Distinct().OrderBy(x => x.idanagrafica);
                var idv = 0;
                foreach (var datianagrafici in datianagraficielenco)
                {
                    // idv holds the last processed id, so a repeated id is skipped; because idv
                    // starts at 0, a person with id 0 would also be skipped.
                    if (datianagrafici.idanagrafica == idv) continue;
                    model.Messaggio = datianagrafici.ragione;
                    idv = datianagrafici.idanagrafica;
                    var ListaDatAnnualiModificati = new ObservableCollection<Anagraficadatiannuali>();
                    var item = (from x in _context.anagraficadatiannuali
                                join y in _context.anagrafica on x.IdAnagrafica equals y.Id
                                where ( y.Id == datianagrafici.idanagrafica
                                        && x.AnnoDecorrenza == annovecchio)
                                select x).FirstOrDefault();
                    // Without a closing-year record nothing is built for this person, and the save
                    // below has nothing new to write.
                    if (item!=null)
                    {
                        var newitem = (from x in _context.anagraficadatiannuali
                                       join y in _context.anagrafica on x.IdAnagrafica equals y.Id
                                       where (y.Id == datianagrafici.idanagrafica
                                           && x.AnnoDecorrenza == annonuovo)
                                       select x).FirstOrDefault();
                        // Deleting an existing next-year record and its dependants first means
                        // that running the closing again replaces the data instead of adding a
                        // second record for the same year.
                        if (newitem != null)
                        {
                            var carichisposta = _context.anagraficacarichi.Where(z => z.IdDatAnnuali == newitem.Id);
                            foreach (var caricoitem in carichisposta) _context.Remove(caricoitem);
                            _context.Remove(newitem);
                        }
                        Anagraficadatiannuali AnagraficadatiannualiVV = new Anagraficadatiannuali();
                        GestioneDB.CopiaProprieta(item, AnagraficadatiannualiVV);
                        AnagraficadatiannualiVV.AnnoDecorrenza = (int)annonuovo;
                        // Starting from an empty list means the dependants come only from the loop
                        // below.
                        AnagraficadatiannualiVV.ListaCarichi = new ObservableCollection<Anagraficacarichi>();
                        //Duplico anche i carichi
                        var carichi = _context.anagraficacarichi.Where(z => z.IdDatAnnuali == item.Id);
                        foreach (var itemac in carichi)
                        {
                            // Only the first dependant entry for each IdFamiliare is copied; later
                            // entries for the same family member are dropped.
                            var newcarico = AnagraficadatiannualiVV.ListaCarichi.FirstOrDefault(x => x.IdFamiliare == itemac.IdFamiliare);
                            if (newcarico == null)
                            {
                                newcarico = new Anagraficacarichi();
                                GestioneDB.CopiaProprieta(itemac, newcarico);
                                // The copy must not point at the closing-year record; the link to
                                // the new yearly record is set when it is added through bridator
                                // anagraficacarichi collection.
                                newcarico.IdDatAnnuali = 0;
                                AnagraficadatiannualiVV.ListaCarichi.Add(newcarico);
                            }
                        }
                        ListaDatAnnualiModificati.Add(AnagraficadatiannualiVV);
                        txtTitolo += "   Duplicazione dati anagrafici annuali dipendente " + datianagrafici.ragione + System.Environment.NewLine;
                    }
                    
                    
                    foreach (var itemdati in ListaDatAnnualiModificati)
                    {
                        var newanagraficadatiannuali = new Libreria.Model.anagraficadatiannuali();
                        GestioneDB.CopiaProprieta(itemdati, newanagraficadatiannuali);
                        // Id 0 lets the database assign a new key, and the dependants added to the
                        // entity's collection are tied to this new record when it is saved.
                        newanagraficadatiannuali.Id = 0;
                        foreach (var itemDetCarico in itemdati.ListaCarichi)
                        {
                            var newctrCarico = new Libreria.Model.anagraficacarichi();
                            GestioneDB.CopiaProprieta(itemDetCarico, newctrCarico);
                            newctrCarico.Id = 0;
                            newanagraficadatiannuali.anagraficacarichi.Add(newctrCarico);
                        }
                        _context.anagraficadatiannuali.Add(newanagraficadatiannuali);
                    }
                    // Saving inside the loop commits each employee's deletions and insertions
                    // together before the next employee is processed.
                    _context.SaveChanges();
                }
            }

            return txtTitolo;
        }
    }
}
