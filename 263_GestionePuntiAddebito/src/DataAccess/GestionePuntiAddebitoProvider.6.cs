/*
 * Deletes every charge that belongs to one order number or one voucher number of the current
 * charge point, together with each charge's annotations, and logs a line per deleted charge. Both
 * delete methods follow the same path: join charges to articles, load the annotations per row,
 * write the log entries, queue the removals, then commit once. The two loaders at the end hand the
 * model and lowercase entity type pair to the shared generic loader.
 */
using System;
using System.Collections.Generic;
using System.Collections.ObjectModel;
using System.Linq;
using Microsoft.EntityFrameworkCore;
using GestionePuntiAddebito.Model;
using Libreria;
using Libreria.DataContext;
using Libreria.Model;

namespace GestionePuntiAddebito.DataAccess
{
    public partial class GestionePuntiAddebitoProvider
    {
        public void CancellaComanda(ParametriGestione TParametriGestione)
        {
            ObservableCollection<Addebiti> TListaAddebitiComanda = new ObservableCollection<Addebiti>();

            // A fresh context per call; every removal queued below is committed by the single
            // SaveChanges at the end of this block.
            using (LibreriaDBContext BRIRAFEN = new())
            {

                DbSet<addebiti> addebiti = BRIRAFEN.addebiti;
                DbSet<articoli> articoli = BRIRAFEN.articoli;

                // The inner join on articoli means a charge whose IdServizi matches no article is
                // not selected, and so is not deleted.
                var query =
                    from Taddebiti in addebiti
                    join Tart in articoli on Taddebiti.IdServizi equals Tart.Id
                    where Taddebiti.IdGestionePuntiAddebito == TParametriGestione.GestionePuntiAddebitoCorrente.Id &&
                          Taddebiti.Comanda == TParametriGestione.NumeroComanda
                    select new
                    {
                        Taddebiti,
                        TAddebitiAnnotazioni = (from z in BRIRAFEN.addebitiannotazioni
                                                where z.IdAddebiti == Taddebiti.Id
                                                select z).ToList(),
                        Tart.Descrizione
                    };


                // Materializing first gives tracked entities and fixed annotation lists, so the
                // removals in the loop don't alter a query that is still being read.
                var query2 = query.ToList();
                foreach (var var in query2)
                {
                    // The Id check only gates the log line; the charge and its annotations are
                    // removed either way.
                    if (var.Taddebiti.Id != 0)
                    {
                        string stringa = "Cancellazione addebito/comanda nr." + var.Taddebiti.Id + "/" + TParametriGestione.NumeroComanda;
                        // DataAddebito must have a value here, otherwise .Value throws and nothing
                        // is saved.
                        stringa = stringa + " del " + var.Taddebiti.DataAddebito.Value.ToShortDateString();
                        // Line total is (Valore - Sconto) * Quantita, e.g. Valore 10, Sconto 2,
                        // Quantita 3 gives 24, printed "24.00"; with "######.00" a total of 0.5
                        // prints ".50", and the separator follows the current culture.
                        stringa = stringa + " " + var.Descrizione + " qtà " + var.Taddebiti.Quantita.ToString("######.00").Trim() + " per un valore di " + ((var.Taddebiti.Valore - var.Taddebiti.Sconto) * var.Taddebiti.Quantita).ToString("######.00").Trim();
                        Varie.RegistraLogOperazione("addebiti", stringa);
                    }
                    var query3 = var.TAddebitiAnnotazioni.ToList();
                    // Annotations are removed in the same save as their charge, so none are left
                    // referring to a deleted charge.
                    foreach (var var2 in query3) BRIRAFEN.addebitiannotazioni.Remove(var2);
                    BRIRAFEN.addebiti.Remove(var.Taddebiti);
                }

                // Log lines are written before this call, so if saving fails the log still lists
                // deletions that did not happen.
                BRIRAFEN.SaveChanges();
            }
        }

        /// <summary>
        /// Same as CancellaComanda, but matches Buono against NumeroBuono as text, so the stored
        /// value must equal bridator ToString() form exactly.
        /// </summary>
        public void CancellaBuono(ParametriGestione TParametriGestione)
        {
            ObservableCollection<Addebiti> TListaAddebitiBuono = new ObservableCollection<Addebiti>();
            using (LibreriaDBContext BRIRAFEN = new())
            {
                DbSet<addebiti> addebiti = BRIRAFEN.addebiti;
                DbSet<articoli> articoli = BRIRAFEN.articoli;

                var query =
                            from Taddebiti in addebiti
                            join Tart in articoli on Taddebiti.IdServizi equals Tart.Id
                            where Taddebiti.IdGestionePuntiAddebito == TParametriGestione.GestionePuntiAddebitoCorrente.Id &&
                                  Taddebiti.Buono == TParametriGestione.NumeroBuono.ToString()
                            select new
                            {
                                Taddebiti,
                                TAddebitiAnnotazioni = (from z in BRIRAFEN.addebitiannotazioni
                                                        where z.IdAddebiti == Taddebiti.Id
                                                        select z).ToList(),
                                Tart.Descrizione
                            };

                var query2 = query.ToList();
                foreach (var var in query2)
                {
                    if (var.Taddebiti.Id != 0)
                    {
                        string stringa = "Cancellazione addebito/buono nr." + var.Taddebiti.Id + "/" + TParametriGestione.NumeroBuono;
                        stringa = stringa + " del " + var.Taddebiti.DataAddebito.Value.ToShortDateString();
                        stringa = stringa + " " + var.Descrizione + " qtà " + var.Taddebiti.Quantita.ToString("######.00").Trim() + " per un valore di " + ((var.Taddebiti.Valore - var.Taddebiti.Sconto) * var.Taddebiti.Quantita).ToString("######.00").Trim();
                        Varie.RegistraLogOperazione("addebiti", stringa);
                    }
                    var query3 = var.TAddebitiAnnotazioni.ToList();
                    foreach (var var2 in query3) BRIRAFEN.addebitiannotazioni.Remove(var2);
                    BRIRAFEN.addebiti.Remove(var.Taddebiti);
                }
                // One commit for all vouchers' rows, as in CancellaComanda.
                BRIRAFEN.SaveChanges();
            }
        }

        public ObservableCollection<Codiciiva> CaricaListaCodiciIva()
        {
            // The lowercase codiciiva is the entity type, as with the DbSet types above; the
            // loader returns it as Codiciiva models.
            return Libreria.GestioneDB.CaricaDati<Codiciiva, Libreria.Model.codiciiva>();
        }
        public ObservableCollection<Tipiincassi> CaricaTipiIncasso()
        {
            // Same generic loader, here for the payment types.
            return Libreria.GestioneDB.CaricaDati<Tipiincassi, Libreria.Model.tipiincassi>();
        }
    }
}
