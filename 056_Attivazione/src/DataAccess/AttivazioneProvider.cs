/*
 * Loads one licensee and the modules it has active from the database, and writes edits back. The
 * constructor runs the load once and keeps the result in one Cliente. GetClienteCorrente hands out
 * that same instance, so a view model editing it changes the provider's state directly.
 * AggiornaCliente then takes that object and rewrites the customer row and the licence's module
 * rows. Both the load and the save find rows by the licence number from InfoGlobali, replaced by
 * 9999 in debug mode, not by the licence held in the Cliente.
 */
using Attivazione.Model;
using Moduli = Attivazione.Model.Moduli;
using Libreria;
using Libreria.DataContext;
using Libreria.Model;
using Microsoft.EntityFrameworkCore;
using System;
using System.Collections.Generic;
using System.Linq;

namespace Attivazione.DataAccess
{
    public class AttivazioneProvider
    {
        /// <summary>
        /// Holds the loaded licensee: a fresh Cliente until CaricaDati fills it, and replaced by an
        /// empty one when no customer row matches.
        /// </summary>
        private Cliente ClienteCorrente = new Cliente();

        public AttivazioneProvider()
        {
            CaricaDati();
        }

        private void CaricaDati()
        {
            // Convert.ToInt32 throws if the configured licence is not numeric text.
            // AggiornaCliente repeats the same derivation, so the read and the save address the
            // same rows.
            int LicenzaUso = Convert.ToInt32(InfoGlobali.LicenzaUso);
            if (InfoGlobali.ModalitaDebug)
                LicenzaUso = 9999;
            using (LibreriaSystemContext db=new LibreriaSystemContext())
            {
                var cli = db.cliente.FirstOrDefault(x => x.LicenzaUso == LicenzaUso);
                if (cli==null)
                {
                    // With no matching row every field keeps its default, so the name and
                    // Attivazione are null and LicenzaUso and NrPostazioni are 0. All of these
                    // fail validation, so both commands stay disabled until the user fills them
                    // in.
                    this.ClienteCorrente = new Cliente();
                }
                else
                {
                    ClienteCorrente.IdCliente = cli.Id;
                    ClienteCorrente.RagionprineVane = cli.RagionprineVane;
                    ClienteCorrente.LicenzaUso = cli.LicenzaUso;
                    ClienteCorrente.NrPostazioni = cli.NrPostazioni;
                    ClienteCorrente.NumeroCedoliniAnno = cli.NumeroCedoliniAnno;
                    ClienteCorrente.Attivazione = cli.Attivazione;
                    ClienteCorrente.CodiceInternet = cli.CodiceInternet;
                    ClienteCorrente.PasswordInternet = cli.PasswordInternet;
                    ClienteCorrente.swCloud = cli.swCloud;
                }

             

                ClienteCorrente.ListaModuli = new List<Moduli>();
                foreach (var item in db.moduliattivi.Include("moduli").Where(x => x.LicenzaUso == LicenzaUso))
                {
                    // Modules with Id 1 and 100 are skipped and never reach the list the form
                    // edits.
                    if ( (item.moduli.Id!=1) && (item.moduli.Id != 100))
                    {
                        Moduli modulo = new Moduli();
                        modulo.Id = item.moduli.Id;
                        modulo.Descrizione = item.moduli.Descrizione;

                        modulo.DataScadenza = item.DataScadenza;

                        // Only rows with an expiry date count as selected and get listed, so an
                        // active row whose DataScadenza is null is left out of the list entirely.
                        modulo.Selezionato = false;
                        if (modulo.DataScadenza.HasValue)
                            modulo.Selezionato = true;


                        if (modulo.Selezionato)
                            ClienteCorrente.ListaModuli.Add(modulo);
                    }
                }

            }
        }
        public Cliente GetClienteCorrente()
        {
            return ClienteCorrente;
        }

        public List<Moduli> GetModuli()
        {
            // Builds a new list holding the same Moduli objects. Adding or removing entries does
            // not touch the Cliente, but editing an entry does.
            var result = ClienteCorrente.ListaModuli.Select(prof => prof).ToList();
            return result;
        }

        public bool AggiornaCliente(Cliente cliente)
        {
            int LicenzaUso = Convert.ToInt32(InfoGlobali.LicenzaUso);
            if (InfoGlobali.ModalitaDebug)
                LicenzaUso = 9999;
            using (LibreriaSystemContext db = new LibreriaSystemContext())
            {
                // The row is found by the configured licence. The LicenzaUso written below comes
                // from the passed Cliente, while the module rows further down use the configured
                // value.
                var DataContext = db.cliente.FirstOrDefault(z => z.LicenzaUso == LicenzaUso);
                if (DataContext == null)
                {
                    DataContext = new Libreria.Model.cliente();
                    // A newly created customer row always gets Id 1.
                    DataContext.Id = 1;
                    db.cliente.Add(DataContext);
                }

                // NumeroCedoliniAnno and Seriale are not copied back; only the fields assigned
                // below reach the row.
                DataContext.RagionprineVane = cliente.RagionprineVane;
                DataContext.LicenzaUso = cliente.LicenzaUso;
                DataContext.NrPostazioni = cliente.NrPostazioni;
                DataContext.CodiceInternet = cliente.CodiceInternet;
                DataContext.PasswordInternet= cliente.PasswordInternet;
                DataContext.Attivazione = cliente.Attivazione;
                DataContext.swCloud = cliente.swCloud;


                // Every active-module row for this licence is deleted and then rebuilt from the
                // list, so a module left out of the list loses bridator activation. Each deletion is
                // committed on bridator own, before the final save.
                var listadel = db.moduliattivi.Where(z => z.LicenzaUso == LicenzaUso).ToList();
                foreach (var item in listadel)
                {
                    db.Remove(item);
                    db.SaveChanges();
                }

                foreach (var item in cliente.ListaModuli)
                {
                    // FirstOrDefault returns null for an Id with no moduli row, and the next line
                    // then throws. The expiry is written on the moduli row itself as well as on
                    // any active row added below.
                    var mod = db.moduli.FirstOrDefault(z => z.Id == item.Id);
                    mod.DataScadenza=item.DataScadenza;
                    // A module with no expiry loses bridator first profile link and the menu-profile
                    // links of bridator menu entries instead of getting an active row.
                    if (!(mod.DataScadenza.HasValue))
                    {

                        var prof = db.moduliprofili.FirstOrDefault(z => z.moduli.Id == item.Id);
                        if (prof != null)
                            db.Remove(prof);

                        var listatab = db.tabmenu.Where(z => z.moduli.Id == item.Id).ToList();
                        foreach (var itemtabmenu in listatab)
                        {
                            // Include loads the tabmenu navigation so the filter can compare its
                            // Id. Only the first matching link per menu entry is removed.
                            var menuprof = db.menuprofili.Include("tabmenu").FirstOrDefault(menup => menup.tabmenu.Id == itemtabmenu.Id);
                            if (menuprof != null)
                            {
                                db.Remove(menuprof);
                            }

                        }
                    }
                    else
                    {
                        // The .Value below cannot throw, because this branch is taken only when
                        // DataScadenza has a value.
                        Libreria.Model.moduliattivi dcmod = new Libreria.Model.moduliattivi();
                        dcmod.IdModulo = item.Id;
                        dcmod.LicenzaUso = LicenzaUso;
                        dcmod.DataScadenza = item.DataScadenza.Value;
                        db.moduliattivi.Add(dcmod);
                    }
                }
                // The removals and additions queued in the loop are written by Salvadati, and its
                // result is returned. Attiva continues to the clipboard step only when it is true.
                return db.Salvadati();
            }

        }

    }
}
