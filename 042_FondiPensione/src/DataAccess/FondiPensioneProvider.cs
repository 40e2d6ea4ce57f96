/*
 * Loads pension funds with their contribution profiles from the database into bindable models, and
 * writes single funds or profiles back. GetFondiPensione fills one shared ObservableCollection
 * through CaricaDati, so every caller gets the same instance, emptied and refilled on each call.
 * Aggiorna and AggiornaProfilo insert when the incoming record is new and otherwise update the row
 * found by Id. They copy the key back to the model only when GestioneDB.Salvadati reports success.
 * Cancella and CancellaProfilo remove the row with the matching Id if there is one, and GetProfili
 * reloads one fund's profile list in place.
 */
using System.Collections.Generic;
using Libreria;
using Libreria.Model;
using Libreria.DataContext;
using FondiPensione.Model;
using System.Collections.ObjectModel;
using Microsoft.EntityFrameworkCore;
using System.Linq;

namespace FondiPensione.DataAccess
{
    /// <summary>
    /// Maps the EF entities fondipensione and fondipensioneprofili to the bindable models. Each
    /// method opens bridator own short-lived DbContext, so nothing stays tracked between calls.
    /// </summary>
    public class FondiPensioneProvider
    {
        /// <summary>
        /// Kept for the provider's lifetime and returned by GetFondiPensione; it is cleared and
        /// refilled rather than replaced, so a view bound to it sees each reload.
        /// </summary>
        private ObservableCollection<FondiPensione.Model.FondiPensione> listaFondiPensione = new ObservableCollection<FondiPensione.Model.FondiPensione>();

        #region construYor
        public FondiPensioneProvider()
        {
        }
        #endregion construYor

        #region public

        /// <summary>
        /// Rebuilds listaFondiPensione from the database: each fund entity becomes a FondiPensione
        /// model with a fresh Profili collection holding one FondiPensioneProfili per child row.
        /// With no rows the list ends up empty.
        /// </summary>
        private void CaricaDati()
        {
            // Clearing first keeps repeated calls to GetFondiPensione from piling up duplicate
            // funds.
            listaFondiPensione.Clear();
            using (var dbContext = new LibreriaDBContext())
            {

                // Include eager-loads the profiles together with each fund, so the inner loop
                // reads them from the same query before the context is disposed.
                foreach (Libreria.Model.fondipensione c in dbContext.fondipensione.Include("fondipensioneprofili"))
                {
                    FondiPensione.Model.FondiPensione t = new FondiPensione.Model.FondiPensione();
                    t.Id = c.Id;
                    t.Descrizione = c.Descrizione;
                    t.CodiceCovip = c.CodiceCovip;
                    t.TipoVersamento = c.TipoVersamento;
                    t.swEscludiStampaCumulativa = c.swEscludiStampaCumulativa;
                    t.CodiceFiscale = c.CodiceFiscale;

                    // A new collection per fund, so funds never share profile lists; a fund with
                    // no profiles gets an empty collection rather than null.
                    t.Profili = new ObservableCollection<FondiPensioneProfili>();
                    foreach (Libreria.Model.fondipensioneprofili o in c.fondipensioneprofili)
                    {
                        FondiPensione.Model.FondiPensioneProfili t1 = new FondiPensione.Model.FondiPensioneProfili();
                        t1.Id = o.Id;
                        t1.PercentualeTfr = o.PercentualeTfr;
                        t1.PercentualeAzienda = o.PercentualeAzienda;
                        t1.PercentualeDipendente = o.PercentualeDipendente;
                        t1.ImportoAzienda = o.ImportoAzienda;
                        t1.ImportoDipendente = o.ImportoDipendente;
                        t1.swEsclusioneMensAggiuntive = o.swEsclusioneMensAggiuntive;
                        t1.MassimaleMensile = o.MassimaleMensile;
                        t1.PercentualeSolidarieta = o.PercentualeSolidarieta;
                        t1.BaseCalcoloAzienda = o.BaseCalcoloAzienda;
                        t1.BaseCalcoloDipendente = o.BaseCalcoloDipendente;
                        t1.Descrizione = o.Descrizione;
                        t1.swRiproporzionamentoPartTime = o.swRiproporzionamentoPartTime;
                        t1.ImportoIscrizione = o.ImportoIscrizione;
                        t1.ImportoIscrizioneDipendente = o.ImportoIscrizioneDipendente;

                        t.Profili.Add(t1);
                    }

                    listaFondiPensione.Add(t);
                }
            }
        }

        public ObservableCollection<FondiPensione.Model.FondiPensione> GetFondiPensione()
        {
            CaricaDati();

            return listaFondiPensione;
        }

        /// <summary>
        /// nuovo chooses between insert and update: true builds a new entity and adds it, false
        /// looks the row up by itemdarec.Id. The lookup expects the row to exist; with no match t
        /// is null and the first assignment throws a NullReferenceException. Profiles are not
        /// written here; AggiornaProfilo handles them.
        /// </summary>
        public bool Aggiorna(FondiPensione.Model.FondiPensione itemdarec, bool nuovo)
        {
            using (var dbContext = new LibreriaDBContext())
            {
                Libreria.Model.fondipensione t = null;
                if (nuovo)
                {
                    t = new Libreria.Model.fondipensione();
                }
                else
                    t = dbContext.fondipensione.FirstOrDefault(z => z.Id == itemdarec.Id);

                t.Descrizione = itemdarec.Descrizione;
                t.CodiceCovip = itemdarec.CodiceCovip;
                t.TipoVersamento = itemdarec.TipoVersamento;
                t.swEscludiStampaCumulativa = itemdarec.swEscludiStampaCumulativa;
                t.CodiceFiscale = itemdarec.CodiceFiscale;

                // Only a new entity needs Add; a fetched one is already tracked by this context,
                // so its changed properties are saved without it.
                if (nuovo)
                    dbContext.fondipensione.Add(t);                

                // The Id is read after the save so that a key assigned during the save for a new
                // row reaches the model; on failure the model keeps its old Id.
                bool result = GestioneDB.Salvadati(dbContext);
                if (result)
                    itemdarec.Id = t.Id;

                return result;
            }
        }

        /// <summary>
        /// Deletes the fund whose Id matches; if none matches nothing is removed, but Salvadati
        /// still runs and its result is returned.
        /// </summary>
        public bool Cancella(FondiPensione.Model.FondiPensione itemdacanc)
        {
            using (var dbContext = new LibreriaDBContext())
            {
                Libreria.Model.fondipensione t = dbContext.fondipensione.FirstOrDefault(z => z.Id == itemdacanc.Id);
                if (t != null)
                {
                    dbContext.Remove(t);
                }

                return GestioneDB.Salvadati(dbContext);
            }
        }

        /// <summary>
        /// An Id of 0 marks a new profile to insert; otherwise the row with that Id is updated and
        /// must exist. In both cases the profile is attached to the row of itempadre.
        /// </summary>
        internal bool AggiornaProfilo(FondiPensione.Model.FondiPensione itempadre, FondiPensione.Model.FondiPensioneProfili itemdarec)
        {
            using (var dbContext = new LibreriaDBContext())
            {
                Libreria.Model.fondipensioneprofili t = null;
                if (itemdarec.Id == 0)
                {
                    t = new Libreria.Model.fondipensioneprofili();
                }
                else
                    t = dbContext.fondipensioneprofili.FirstOrDefault(z => z.Id == itemdarec.Id);

                t.PercentualeTfr = itemdarec.PercentualeTfr;
                t.PercentualeAzienda = itemdarec.PercentualeAzienda;
                t.PercentualeDipendente = itemdarec.PercentualeDipendente;
                t.ImportoAzienda = itemdarec.ImportoAzienda;
                t.ImportoDipendente = itemdarec.ImportoDipendente;
                t.swEsclusioneMensAggiuntive = itemdarec.swEsclusioneMensAggiuntive;
                t.MassimaleMensile = itemdarec.MassimaleMensile;
                t.PercentualeSolidarieta = itemdarec.PercentualeSolidarieta;
                t.BaseCalcoloAzienda = itemdarec.BaseCalcoloAzienda;
                t.BaseCalcoloDipendente = itemdarec.BaseCalcoloDipendente;
                t.Descrizione = itemdarec.Descrizione;
                t.swRiproporzionamentoPartTime = itemdarec.swRiproporzionamentoPartTime;
                t.ImportoIscrizione = itemdarec.ImportoIscrizione;
                t.ImportoIscrizioneDipendente = itemdarec.ImportoIscrizioneDipendente;
                // First throws InvalidOperationException when no fund has itempadre.Id, before
                // anything is saved.
                t.fondipensione = dbContext.fondipensione.First(x => x.Id == itempadre.Id);

                if (itemdarec.Id == 0)
                    dbContext.fondipensioneprofili.Add(t);

                bool result = GestioneDB.Salvadati(dbContext);
                if (result)
                {
                    // This test must come before Id is overwritten: once itemdarec.Id holds the
                    // new key, the profile no longer looks new and would not be added to
                    // itempadre.Profili. Example: a new profile arrives with Id 0, the save
                    // assigns 12, the profile is added to the parent list, then its Id becomes 12.
                    if (itemdarec.Id == 0)
                        itempadre.Profili.Add(itemdarec);
                    itemdarec.Id = t.Id;
                }
                return result;
            }
        }

        /// <summary>
        /// Same pattern as Cancella for a single profile: an unmatched Id removes nothing and still
        /// saves.
        /// </summary>
        internal bool CancellaProfilo(FondiPensione.Model.FondiPensioneProfili itemdacanc)
        {
            using (var dbContext = new LibreriaDBContext())
            {
                Libreria.Model.fondipensioneprofili t = dbContext.fondipensioneprofili.FirstOrDefault(z => z.Id == itemdacanc.Id);
                if (t != null)
                {
                    dbContext.Remove(t);
                }

                return GestioneDB.Salvadati(dbContext);
            }
        }

        /// <summary>
        /// Refreshes one fund's Profili in place, keeping the collection instance already bound to
        /// the UI. It clears first, so if First throws because the fund no longer exists the list
        /// is left empty.
        /// </summary>
        internal void GetProfili(FondiPensione.Model.FondiPensione itemdaagg)
        {         
            itemdaagg.Profili.Clear();
            using (var dbContext = new LibreriaDBContext())
            {
                Libreria.Model.fondipensione fp = dbContext.fondipensione.Include("fondipensioneprofili").First(x => x.Id == itemdaagg.Id);

                foreach (Libreria.Model.fondipensioneprofili o in fp.fondipensioneprofili)
                {
                    FondiPensione.Model.FondiPensioneProfili t1 = new FondiPensione.Model.FondiPensioneProfili();
                    t1.Id = o.Id;
                    t1.PercentualeTfr = o.PercentualeTfr;
                    t1.PercentualeAzienda = o.PercentualeAzienda;
                    t1.PercentualeDipendente = o.PercentualeDipendente;
                    t1.ImportoAzienda = o.ImportoAzienda;
                    t1.ImportoDipendente = o.ImportoDipendente;
                    t1.swEsclusioneMensAggiuntive = o.swEsclusioneMensAggiuntive;
                    t1.MassimaleMensile = o.MassimaleMensile;
                    t1.PercentualeSolidarieta = o.PercentualeSolidarieta;
                    t1.BaseCalcoloAzienda = o.BaseCalcoloAzienda;
                    t1.BaseCalcoloDipendente = o.BaseCalcoloDipendente;
                    t1.Descrizione = o.Descrizione;
                    t1.swRiproporzionamentoPartTime = o.swRiproporzionamentoPartTime;
                    t1.ImportoIscrizione = o.ImportoIscrizione;
                    t1.ImportoIscrizioneDipendente = o.ImportoIscrizioneDipendente;

                    itemdaagg.Profili.Add(t1);
                }
            }
        }

        #endregion public
    }
}
