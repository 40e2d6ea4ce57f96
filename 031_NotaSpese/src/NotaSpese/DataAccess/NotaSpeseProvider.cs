/*
 * Loads the technicians once when the provider is built, then serves per-month lists of
 * appointments and expense notes for one technician, and saves or deletes single notes. Database
 * entities are copied field by field into the NotaSpese.Model classes before being handed out. The
 * three collections are provider state: each load method clears and refills its own collection and
 * returns that same instance, so a bound view follows the latest query. GetNotaSpese expects a
 * Memorandum as built by CaricaAppuntamenti, since it reads its Id, IdTecnico and Cliente.
 */
using System.Linq;
using System.Collections.ObjectModel;
using System;
using NotaSpese.Model;
using Microsoft.EntityFrameworkCore;
using Libreria.DataContext;
using Main;

namespace NotaSpese.DataAccess
{
    /// <summary>
    /// Each query opens and disposes bridator own context, so returned objects are plain copies detached
    /// from the database.
    /// </summary>
    public class NotaSpeseProvider
    {

        /// <summary>
        /// Shared result of CaricaAppuntamenti: reused rather than replaced, so a caller still
        /// holding an earlier result sees it overwritten by the next query.
        /// </summary>
        ObservableCollection<Memorandum> lappuntamenti = new ObservableCollection<Memorandum>();

        /// <summary>
        /// Filled only by the constructor; GetTecnici and GetTecnico read it, so technicians added
        /// to the database later appear only in a new provider.
        /// </summary>
        ObservableCollection<Tecnico> LTecnici = new ObservableCollection<Tecnico>();
        /// <summary>
        /// Shared result of CaricaNotaSpese, reused in the same way as lappuntamenti.
        /// </summary>
        ObservableCollection<Memorandumnotaspese> lnotaspese = new ObservableCollection<Memorandumnotaspese>();
        public NotaSpeseProvider()
        {
            CaricaDati();
        }

        /// <summary>
        /// The anagrafica include is needed because Descrizione is taken from the linked record's
        /// RagionprineVane.
        /// </summary>
        void CaricaDati()
        {

            using (LibreriaDBContext DB = new LibreriaDBContext())
            {
                //carico i tecnici
                foreach (Libreria.Model.tecnici t in DB.tecnici.Include("anagrafica"))
                {
                    Tecnico tec = new Tecnico()
                    {
                        Id = t.Id,
                        Sigla = t.Sigla,
                        Descrizione = t.anagrafica.RagionprineVane
                    };
                    LTecnici.Add(tec);
                }
            }
        }

        /// <summary>
        /// Returns appointments with Tipo "A", a non-null Data in the given mese and anno, and
        /// tecnico.Id as technician, ordered by Data; for example mese 3 keeps only March
        /// appointments of that anno.
        /// </summary>
        public ObservableCollection<Memorandum> CaricaAppuntamenti(int mese, int anno, Tecnico tecnico)
        {
            // Cleared first because the collection is shared; without it the previous query's
            // appointments would stay in the list.
            lappuntamenti.Clear();
            using (LibreriaDBContext DB = new LibreriaDBContext())
            {

                //carico gli appuntamenti filtrandoli per mese, anno, tecnico e causale -ASSISTENZA- 
                foreach (Libreria.Model.memorandum mem in DB.memorandum.Include("memorandumnotaspese").Include("anagrafica").Where(x => x.Tipo == "A" && x.Data != null &&
                ((DateTime)x.Data).Month == mese && (((DateTime)x.Data).Year == anno && x.tecnici.Id == tecnico.Id)).OrderBy(x => x.Data))
                {

                    Memorandum m = new Memorandum();
                    m.Id = mem.Id;
                    // Taken from the parameter rather than the entity; the filter makes both
                    // equal.
                    m.IdTecnico = tecnico.Id;
                    m.Oggetto = mem.Oggetto;
                    m.Luogo = mem.Luogo;
                    m.Data = mem.Data;
                    // Appointments without an anagrafica get no Cliente at all.
                    if (mem.IdAnagrafica != null)
                    {
                        //cerco il cliente
                        Libreria.Model.clientiinterno cli = CercaCliente(mem.IdAnagrafica.Value);
                        Cliente c = new Cliente();
                        c.Descrizione = mem.anagrafica.RagionprineVane;
                        c.Localita = GestioneAnagrafica.Varie.DescrizioneComune(mem.anagrafica.ComuneLegale);
                        // Descrizione and Localita come from anagrafica even without a
                        // clientiinterno row; Id and DistanzaKm stay at their defaults when none
                        // is found.
                        if (cli != null)
                        {
                            c.Id = cli.Id;
                            c.DistanzaKm = cli.DistanzaKm;
                        }
                        m.Cliente = c;
                    }

                    // Inserito marks appointments that already have at least one expense note,
                    // read from the included memorandumnotaspese collection.
                    if (mem.memorandumnotaspese != null && mem.memorandumnotaspese.Count() != 0)
                        m.Inserito = true;
                    lappuntamenti.Add(m);
                }
                return lappuntamenti;
            }
        }

        /// <summary>
        /// Opens its own context for each call, so CaricaAppuntamenti runs one extra query per
        /// appointment with an anagrafica; returns the first match or null.
        /// </summary>
        Libreria.Model.clientiinterno CercaCliente(int idanagrafica)
        {
            using (LibreriaDBContext DB = new LibreriaDBContext())
            {
                Libreria.Model.clientiinterno c = DB.clientiinterno.FirstOrDefault(x => x.IdAnagrafica == idanagrafica);
                return c;
            }
        }




        public ObservableCollection<Tecnico> GetTecnici()
        {
            return LTecnici;
        }

        /// <summary>
        /// When no note exists yet, the result is a new note with Id 0 and only Appuntamento set,
        /// so its IdMemorandum and IdTecnico stay 0 and the validation indexer reports them as
        /// missing until the caller fills them.
        /// </summary>
        public Memorandumnotaspese GetNotaSpese(Memorandum AppuntamentoCorrente)
        {
            Memorandumnotaspese NotaSpese = new Memorandumnotaspese();
            using (LibreriaDBContext DB = new LibreriaDBContext())
            {
                Libreria.Model.memorandumnotaspese mnotaspese = DB.memorandumnotaspese.FirstOrDefault(x => x.IdMemorandum == AppuntamentoCorrente.Id);
                if (mnotaspese != null)
                {
                    NotaSpese.Id = mnotaspese.Id;
                    NotaSpese.IdMemorandum = AppuntamentoCorrente.Id;
                    // Reads IdTecnico.Value, so the appointment must carry a technician, as
                    // CaricaAppuntamenti sets.
                    NotaSpese.IdTecnico = AppuntamentoCorrente.IdTecnico.Value;
                    NotaSpese.Cliente = AppuntamentoCorrente.Cliente;
                    NotaSpese.Data = mnotaspese.Data;
                    NotaSpese.Descrizione = mnotaspese.Descrizione;
                    NotaSpese.KmMezzoProprio = mnotaspese.KmMezzoProprio;
                    NotaSpese.Pedaggi = mnotaspese.Pedaggi;
                    NotaSpese.Tratta = mnotaspese.Tratta;
                    NotaSpese.Varie = mnotaspese.Varie;
                    NotaSpese.Vitto = mnotaspese.Vitto;
                }
            }
            // Set on both paths, so the caller always gets the appointment back.
            NotaSpese.Appuntamento = AppuntamentoCorrente;
            return NotaSpese;
        }

        #region DB
        /// <summary>
        /// Inserts or updates: looks the row up by Id, and when none matches (as for a note with Id
        /// 0 from GetNotaSpese) adds a new entity; Id itself is never copied.
        /// </summary>
        public void Aggiorna(Memorandumnotaspese NotaSpeseCorrente)
        {
            using (LibreriaDBContext DB = new LibreriaDBContext())
            {
                Libreria.Model.memorandumnotaspese notaspese = DB.memorandumnotaspese.FirstOrDefault(x => x.Id == NotaSpeseCorrente.Id);
                if (notaspese == null)
                {
                    notaspese = new Libreria.Model.memorandumnotaspese();
                    // The entity is tracked from here, so the values assigned below are the ones
                    // stored by Salvadati.
                    DB.memorandumnotaspese.Add(notaspese);
                }

                notaspese.IdMemorandum = NotaSpeseCorrente.IdMemorandum;
                notaspese.IdTecnico = NotaSpeseCorrente.IdTecnico;
                notaspese.Data = NotaSpeseCorrente.Data;
                notaspese.Tratta = NotaSpeseCorrente.Tratta;
                notaspese.Descrizione = NotaSpeseCorrente.Descrizione;
                notaspese.KmMezzoProprio = NotaSpeseCorrente.KmMezzoProprio;
                notaspese.Pedaggi = NotaSpeseCorrente.Pedaggi;
                notaspese.Vitto = NotaSpeseCorrente.Vitto;
                notaspese.Varie = NotaSpeseCorrente.Varie;
                Libreria.GestioneDB.Salvadati(DB);
            }
        }

        /// <summary>
        /// Does nothing when no row has the note's Id, and calls Salvadati only after a removal.
        /// </summary>
        public void Cancella(Memorandumnotaspese NotaSpeseCorrente)
        {
            using (LibreriaDBContext DB = new LibreriaDBContext())
            {
                Libreria.Model.memorandumnotaspese notaspese = DB.memorandumnotaspese.FirstOrDefault(x => x.Id == NotaSpeseCorrente.Id);
                if (notaspese != null)
                {
                    DB.Remove(notaspese);
                    Libreria.GestioneDB.Salvadati(DB);
                }
            }
        }

        #endregion

        /// <summary>
        /// Searches only the cached list; returns null for an unknown id.
        /// </summary>
        public Tecnico GetTecnico(int id)
        {
            return LTecnici.FirstOrDefault(x => x.Id == id);
        }

        /// <summary>
        /// Filters on the note's own Data rather than on the appointment's date; the copies carry
        /// date, route and amounts only, so their Id, IdMemorandum and IdTecnico stay 0.
        /// </summary>
        public ObservableCollection<Memorandumnotaspese> CaricaNotaSpese(int mese, int anno, Tecnico tecnico)
        {
            lnotaspese.Clear();
            using (LibreriaDBContext DB = new LibreriaDBContext())
            {
                //carico le note spese inserite
                foreach (Libreria.Model.memorandumnotaspese n in DB.memorandumnotaspese.Include("memorandum").Include("tecnici").Where(x => x.Data.Month == mese && (
                    x.Data.Year == anno && x.IdTecnico == tecnico.Id)).OrderBy(x => x.Data))
                {
                    Memorandumnotaspese notaspesa = new Memorandumnotaspese();
                    notaspesa.Data = n.Data;
                    notaspesa.Tratta = n.Tratta;
                    notaspesa.Descrizione = n.Descrizione;
                    notaspesa.KmMezzoProprio = n.KmMezzoProprio;
                    notaspesa.Pedaggi = n.Pedaggi;
                    notaspesa.Vitto = n.Vitto;
                    notaspesa.Varie = n.Varie;
                    lnotaspese.Add(notaspesa);
                }
                return lnotaspese;
            }
        }
    }
}
