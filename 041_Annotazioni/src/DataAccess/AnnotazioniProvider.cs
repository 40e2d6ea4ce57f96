/*
 * Reads and writes annotations and their room-preparation lines, converting between the Libreria
 * entities and this module's observable model objects. Each method opens its own LibreriaDBContext
 * or LibreriaSystemContext and disposes it before returning, so no state is shared between calls.
 * Loaders return a newly built ObservableCollection. Writes copy the database-generated Id back
 * into the model after SaveChanges. Accorpa merges one annotation into another by repointing
 * references in several tables before deleting the old row.
 */
using Annotazioni.Model;
using Libreria;
using Microsoft.EntityFrameworkCore;
using Libreria.DataContext;
using Libreria.Model;
using System.Collections.Generic;
using System.Collections.ObjectModel;
using System.Linq;
using Libreria.GestioneTabelle;

namespace Annotazioni.DataAccess
{
    public class AnnotazioniProvider
    {
        /// <summary>
        /// Loads each annotation whose Tipo is neither "PC" nor "GO" and copies it into a new model
        /// object. Because &amp;&amp; binds tighter than ||, the explicit null test also keeps rows
        /// with no Tipo.
        /// </summary>
        private ObservableCollection<Annotazioni.Model.Annotazioni> CaricaAnnotazioni()
        {
            var TAnnotazioni = new ObservableCollection<Annotazioni.Model.Annotazioni>();
            Annotazioni.Model.Annotazioni NuovaAnnotazione;

            using (var Contesto = new LibreriaDBContext())
            {
                foreach (Libreria.Model.annotazioni EAnnotazioni in Contesto.annotazioni.Where(x => x.Tipo != "PC" && x.Tipo != "GO" || x.Tipo == null))
                {
                    NuovaAnnotazione = new Annotazioni.Model.Annotazioni();
                    GestioneDB.CopiaProprieta(EAnnotazioni, NuovaAnnotazione);
                    
                    TAnnotazioni.Add(NuovaAnnotazione);
                }
            }
            return TAnnotazioni;
        }

        /// <summary>
        /// Builds the module choices from the system context. It keeps only active modules that
        /// have a DataScadenza, no ModuloSecondario and an Id other than 1. Include loads the
        /// related moduli row so its Descrizione can be read.
        /// </summary>
        private ObservableCollection<Annotazioni.Model.Moduli> CaricaAnnotazioniModulo()
        {
            var TModuli = new ObservableCollection<Annotazioni.Model.Moduli>();
            List<Libreria.Model.moduliattivi> EModuli;
            Annotazioni.Model.Moduli NuovoModulo;

            using (var Contesto = new LibreriaSystemContext())
            {
                EModuli = Contesto.moduliattivi.Include("moduli").Where(z => z.DataScadenza != null && z.moduli.ModuloSecondario == null && z.moduli.Id != 1).ToList();
                foreach (Libreria.Model.moduliattivi EModuliAttivi in EModuli)
                {
                    NuovoModulo = new Annotazioni.Model.Moduli();
                    NuovoModulo.Id = EModuliAttivi.IdModulo;
                    NuovoModulo.Descrizione = EModuliAttivi.moduli.Descrizione;
                    TModuli.Add(NuovoModulo);
                }
            }
            return TModuli;
        }

        /// <summary>
        /// Each call runs a fresh query, so a collection returned earlier does not see later
        /// changes.
        /// </summary>
        public ObservableCollection<Annotazioni.Model.Annotazioni> GetCaricaAnnotazioni() => CaricaAnnotazioni();
        public ObservableCollection<Annotazioni.Model.Moduli> GetCaricaAnnotazioniModulo() => CaricaAnnotazioniModulo();

        /// <summary>
        /// Works as insert-or-update. An Id with no matching row, such as 0 on a new model, adds a
        /// new entity; otherwise the tracked row is overwritten with the model's values.
        /// </summary>
        public void AggiornaAnnotazioni(Annotazioni.Model.Annotazioni TAnnotazioni)
        {
            using (var Contesto = new LibreriaDBContext())
            {
                Libreria.Model.annotazioni EAnnotazioni = Contesto.annotazioni.FirstOrDefault(z => z.Id == TAnnotazioni.Id);
                if (EAnnotazioni == null)
                {
                    EAnnotazioni = new annotazioni();
                    Contesto.annotazioni.Add(EAnnotazioni);
                }

                GestioneDB.CopiaProprieta(TAnnotazioni, EAnnotazioni);
                Contesto.SaveChanges();

                // Writes the saved key back into the model, so a later call with the same object
                // updates this row instead of inserting another.
                TAnnotazioni.Id = EAnnotazioni.Id;
            }
        }

        /// <summary>
        /// Deletes by Id. A model with no matching row is ignored and nothing is saved.
        /// </summary>
        public void CancellaAnnotazioni(Annotazioni.Model.Annotazioni TAnnotazioni)
        {
            using (var Contesto = new LibreriaDBContext())
            {
                Libreria.Model.annotazioni EAnnotazioni = Contesto.annotazioni.FirstOrDefault(z => z.Id == TAnnotazioni.Id);

                if (EAnnotazioni != null)
                {
                    Contesto.annotazioni.Remove(EAnnotazioni);
                    Contesto.SaveChanges();
                }
            }

        }

        /// <summary>
        /// Returns the moduli row with this Id, or null. The context is disposed on return, so the
        /// entity is no longer tracked and changes made to it are not saved.
        /// </summary>
        internal Libreria.Model.moduli Leggimodulo(byte idmodulo)
        {
            using (var lSy = new LibreriaSystemContext())
            {
                var smodulo = lSy.moduli.FirstOrDefault(x => x.Id == idmodulo);
                return smodulo;
            }
        }

        /// <summary>
        /// Lists the housekeepingtabelle entries of Tipo "B", keeping only Id and Descrizione.
        /// </summary>
        public ObservableCollection<Tabelle> GetCaricaBiancheria()
        {
            var TTabelle = new ObservableCollection<Tabelle>();
            Tabelle NuovaTabella;

            using (var Contesto = new LibreriaDBContext())
            {
                foreach (Libreria.Model.housekeepingtabelle HK in Contesto.housekeepingtabelle.Where(z => z.Tipo == "B"))
                {
                    NuovaTabella = new Tabelle();
                    NuovaTabella.Id = HK.Id;
                    NuovaTabella.Descrizione = HK.Descrizione;
                    TTabelle.Add(NuovaTabella);
                }
            }
            return TTabelle;
        }

        /// <summary>
        /// Returns the preparation lines of one annotation; an unknown id gives an empty
        /// collection.
        /// </summary>
        public ObservableCollection<Annotazioni.Model.Annotazionipreparazionecamere> GetCaricaAnnotazioniPreparazioneCamere(int idannotazioni)
        {
            var TAnnotazionipreparazionecamere = new ObservableCollection<Annotazioni.Model.Annotazionipreparazionecamere>();
            Annotazioni.Model.Annotazionipreparazionecamere NuovaAnnotazione;

            using (var Contesto = new LibreriaDBContext())
            {
                foreach (Libreria.Model.annotazionipreparazionecamere EAnnotazioni in Contesto.annotazionipreparazionecamere.Where(z => z.IdAnnotazioni == idannotazioni))
                {
                    NuovaAnnotazione = new Annotazioni.Model.Annotazionipreparazionecamere();
                    GestioneDB.CopiaProprieta(EAnnotazioni, NuovaAnnotazione);

                    TAnnotazionipreparazionecamere.Add(NuovaAnnotazione);
                }
            }
            return TAnnotazionipreparazionecamere;
        }

        /// <summary>
        /// Always inserts a new row, then copies the generated Id back into the model.
        /// </summary>
        public void AggiungiAnnotazioniPreparazioneCamera(Annotazioni.Model.Annotazionipreparazionecamere TAnnotazionipreparazionecamere)
        {
            using (var Contesto = new LibreriaDBContext())
            {
                Libreria.Model.annotazionipreparazionecamere EAnnotazioni = new Libreria.Model.annotazionipreparazionecamere();
                GestioneDB.CopiaProprieta(TAnnotazionipreparazionecamere, EAnnotazioni);
                Contesto.annotazionipreparazionecamere.Add(EAnnotazioni);
                Contesto.SaveChanges();
                TAnnotazionipreparazionecamere.Id = EAnnotazioni.Id;
            }
        }
        
        /// <summary>
        /// Deletes one preparation line by its own Id and does nothing if that line is missing.
        /// </summary>
        public void CancellaAnnotazioniPreparazioneCamera(int idannotazionipreparazionecamere)
        {
            using (var Contesto = new LibreriaDBContext())
            {
                Libreria.Model.annotazionipreparazionecamere EAnnotazioni = Contesto.annotazionipreparazionecamere.FirstOrDefault(z => z.Id == idannotazionipreparazionecamere);
                
                if (EAnnotazioni != null)
                {
                    Contesto.annotazionipreparazionecamere.Remove(EAnnotazioni);
                    Contesto.SaveChanges();
                }
            }
        }

        

        /// <summary>
        /// Moves every reference to idelementodaaccorpare onto idelementonuovo, then deletes the
        /// old annotation. This covers prenotazioni, prenotazionirisorse,
        /// movimentimagazzinoarticoli, addebitiannotazioni, risorse, annotazionipreparazionecamere
        /// and three rapportopiani columns. If both ids are equal, the references stay on that same
        /// row, which is then deleted.
        /// </summary>
        internal void Accorpa(int idelementodaaccorpare, int idelementonuovo)
        {
            using (var lDb = new LibreriaDBContext())
            {
                // First throws if the source annotation does not exist, so a bad id fails before
                // any reference is changed.
                var annotazione = lDb.annotazioni.First(x => x.Id == idelementodaaccorpare);

                // Each query is materialized with ToList before its rows are modified; the changes
                // stay tracked until the first SaveChanges.
                foreach (Libreria.Model.prenotazioni pr in lDb.prenotazioni.Where(z => z.IdPreparazioneCamera == idelementodaaccorpare).ToList())
                    pr.IdPreparazioneCamera = idelementonuovo;

                foreach (Libreria.Model.prenotazioni pr in lDb.prenotazioni.Where(z => z.IdPreparazioneCamera == idelementodaaccorpare).ToList())
                    pr.IdPreparazioneCamera = idelementonuovo;

                foreach (Libreria.Model.prenotazionirisorse pr in lDb.prenotazionirisorse.Where(z => z.IdPreparazioneCamera == idelementodaaccorpare).ToList())
                    pr.IdPreparazioneCamera = idelementonuovo;

                foreach (Libreria.Model.movimentimagazzinoarticoli pr in lDb.movimentimagazzinoarticoli.Where(z => z.IdAnnotazioni == idelementodaaccorpare).ToList())
                    pr.IdAnnotazioni = idelementonuovo;

                foreach (Libreria.Model.addebitiannotazioni pr in lDb.addebitiannotazioni.Where(z => z.IdAnnotazioni == idelementodaaccorpare).ToList())
                    pr.IdAnnotazioni = idelementonuovo;

                foreach (Libreria.Model.risorse pr in lDb.risorse.Where(z => z.IdAnnotazioni == idelementodaaccorpare).ToList())
                    pr.IdAnnotazioni = idelementonuovo;

                foreach (Libreria.Model.annotazionipreparazionecamere anc in lDb.annotazionipreparazionecamere.Where(z => z.IdAnnotazioni == idelementodaaccorpare).ToList())
                    anc.IdAnnotazioni = idelementonuovo;

                // rapportopiani refers to the annotation through three separate columns, and each
                // one is repointed on its own.
                foreach (Libreria.Model.rapportopiani anc in lDb.rapportopiani.Where(z => z.IdPreparazioneCamera == idelementodaaccorpare).ToList())
                    anc.IdPreparazioneCamera = idelementonuovo;

                foreach (Libreria.Model.rapportopiani anc in lDb.rapportopiani.Where(z => z.IdPreparazionePrecedente == idelementodaaccorpare).ToList())
                    anc.IdPreparazionePrecedente = idelementonuovo;

                foreach (Libreria.Model.rapportopiani anc in lDb.rapportopiani.Where(z => z.IdPreparazioneMovimentazione == idelementodaaccorpare).ToList())
                    anc.IdPreparazioneMovimentazione = idelementonuovo;

                // Saving the repointed references first means no row still points at the old
                // annotation when the second save removes it.
                lDb.SaveChanges();

                lDb.annotazioni.Remove(annotazione);
                lDb.SaveChanges();
            }
        }
    }
}
