/*
 * Reads and writes the chart of accounts and its accounting cards through LibreriaDBContext,
 * moving values between the Libreria.Model entities and the bindable PianoConti.Model classes with
 * GestioneDB.CopiaProprieta. Each method opens its own context and disposes it before returning,
 * so no tracked entity or other state is shared between calls. GetPianoConti first loads the whole
 * tree and then calls LeggiSchedeContabili to attach each "S" row's card. The save and delete
 * methods return the result of GestioneDB.Salvadati, and the insert paths write the entity's Id
 * back into the model they were given.
 */
using System.Collections.Generic;
using System.Linq;
using System.Collections.ObjectModel;
using Libreria.DataContext;
using Libreria;

namespace PianoConti.DataAccess
{
    public class PianoContiProvider
    {
        public PianoContiProvider()

        {

        }

        ///Metodi privati
        internal ObservableCollection<Model.Schedecontabili> LeggiSchedeContabili(string tipo)
        {
            // The method copies every card into a model and sorts the list by Codice ascending, so
            // codes 30, 10, 20 come back as 10, 20, 30. A null or empty tipo skips the filter and
            // returns all cards; any other value keeps only the cards whose Tipo equals it
            // exactly.
            ObservableCollection<Model.Schedecontabili> rit = new ObservableCollection<Model.Schedecontabili>();

            // Leggo 

            using (LibreriaDBContext db = new LibreriaDBContext())

            {
                var lista = from Tsc in db.schedecontabili
                    select Tsc;

                foreach (Libreria.Model.schedecontabili item in
                    lista)
                {
                    Model.Schedecontabili nuovaSchedaContabile = new Model.Schedecontabili();
                    GestioneDB.CopiaProprieta(item, nuovaSchedaContabile);

                    rit.Add(nuovaSchedaContabile);
                }

            }
            // Sorting and filtering run in memory on the copied models, after the context has been
            // disposed, so the filter sees the same objects that were sorted.
            rit = new ObservableCollection<Model.Schedecontabili>
                (from o in rit orderby (o.Codice) select o);

            if (!string.IsNullOrEmpty(tipo))
                    rit = new ObservableCollection<Model.Schedecontabili>(from x in rit where ((x.Tipo == tipo)) select x);
            
            return rit;


        }

        ///Metodi pubblici

        //Pianodeiconti
        // Elenco strutture(Tipo livello =null)

        public ObservableCollection<Model.Pianoconti> GetStrutture()
        {

            // Structures are the rows whose TipoLivello is null. Unlike in GetPianoConti, their
            // attached card stays blank here, because no card data is read.
            ObservableCollection<Model.Pianoconti> rit = new ObservableCollection<Model.Pianoconti>();

            // Leggo 

            using (LibreriaDBContext db = new LibreriaDBContext())

            {
                var lista = from Tpdc in db.pianoconti where (Tpdc.TipoLivello == null)
                    select Tpdc;

                foreach (Libreria.Model.pianoconti item in
                    lista)
                {
                    Model.Pianoconti nuovaStrut = new Model.Pianoconti();
                    GestioneDB.CopiaProprieta(item, nuovaStrut);
                    nuovaStrut.SchedaContabile = new Model.Schedecontabili();
                    rit.Add(nuovaStrut);
                }

            }

            return rit;


        }


        //Pianodeiconti
        // Elenco completo piano conti
        public ObservableCollection<Model.Pianoconti> GetPianoConti()
        {

            // The tree is fully read and the context disposed before LeggiSchedeContabili opens a
            // second context to fetch all cards.
            ObservableCollection<Model.Pianoconti> rit = new ObservableCollection<Model.Pianoconti>();
            ObservableCollection<Model.Schedecontabili> arrscheda;

            // Leggo 

            using (LibreriaDBContext db = new LibreriaDBContext())

            {
                var lista = from Tpdc in db.pianoconti
                    select Tpdc;

                foreach (Libreria.Model.pianoconti item in
                    lista)
                {
                    Model.Pianoconti nuovoItem = new Model.Pianoconti();
                    GestioneDB.CopiaProprieta(item, nuovoItem);
                   nuovoItem.SchedaContabile = new Model.Schedecontabili();
                    rit.Add(nuovoItem);
                }

            }

            // Leggi schede contabili
            arrscheda = this.LeggiSchedeContabili(null);

            //Ricopiamo nel Piano dei Conti

            foreach (var item in rit.Where(x => x.TipoLivello == "S"))
            {
                // First throws InvalidOperationException when an "S" row's IdSchedeContabili
                // matches no card, a null value included, so the whole load fails instead of
                // returning a partial tree.
                var NuovaSchedaContabile = arrscheda.First(x => x.Id == item.IdSchedeContabili);
                               

                GestioneDB.CopiaProprieta(NuovaSchedaContabile, item.SchedaContabile);

                // The row's own Codice and Descrizione are overwritten by the card's values, which
                // is why Aggiorna stores 0 as Codice for "S" rows.
                item.Codice = NuovaSchedaContabile.Codice;
                item.Descrizione = NuovaSchedaContabile.Descrizione;


            }

            return rit;


        }

        //Aggiorna Pianoconti
        public bool Aggiorna(Model.Pianoconti itemdarec)
        {
            using (LibreriaDBContext db = new LibreriaDBContext())
            {
                // Nuovo?allora nuovo record
                Libreria.Model.pianoconti nuovognome = null;
                // Id 0 marks a new row: a fresh entity is created and later added. Any other Id
                // loads the stored row so that the copy overwrites it in place. "S" rows get
                // Codice 0 after the copy, since their shown code comes from the card.
                if (itemdarec.Id == 0)
                    nuovognome = new Libreria.Model.pianoconti();
                else
                {
                    // Se non nuovo leggo il record esistente
                    nuovognome = (from z in db.pianoconti
                                    where z.Id == itemdarec.Id
                                    select z).FirstOrDefault();
                }
                // Mappatura fra pianoconti e pianoconti model
                GestioneDB.CopiaProprieta(itemdarec, nuovognome);

                // Fix per strutture
                if (itemdarec.TipoLivello == "S")
                    nuovognome.Codice = 0;
                
                //Aggiunta se nuovo
                if (itemdarec.Id == 0)
                    db.pianoconti.Add(nuovognome);

                //Registrazione dati
                bool resto = GestioneDB.Salvadati(db);
                // Restituisco 
                itemdarec.Id = nuovognome.Id;
                // Id is read from the entity after Salvadati so that a newly inserted row's key
                // reaches the caller's model. It is written back whether or not the save
                // succeeded.
                return resto;
            }


        }

        //FUNCT core Canccella
        // itemdacanc== item da cancellare
        // Ritorna bool if deleted
        public bool Cancella(Model.Pianoconti itemdacanc)
        {
            using (LibreriaDBContext db = new LibreriaDBContext())
            {
                Libreria.Model.pianoconti itemdatogliere =
                    (from z in db.pianoconti
                        where z.Id == itemdacanc.Id
                        select z).FirstOrDefault();
                // An Id with no stored row removes nothing, yet Salvadati still runs and its
                // result is returned.
                if (itemdatogliere != null)
                    db.pianoconti.Remove(itemdatogliere);


                // Registrazione dati
                return GestioneDB.Salvadati(db);
            }
        }

        //METODI PER LE SCHEDE CONTABILI

        //Aggiorna Schedacomtabile
        public bool AggiornaSottoconto(Model.Schedecontabili itemdarec)
        {
            using (LibreriaDBContext db = new LibreriaDBContext())
            {
                bool resto = true;

                // Nuovo?allora nuovo record
                Libreria.Model.schedecontabili nuovognome = new Libreria.Model.schedecontabili();
                // Unlike Aggiorna, First throws when a non-zero Id has no stored card, and no
                // Codice reset is applied.
                if (itemdarec.Id != 0)
                    nuovognome = (from x in db.schedecontabili
                                  where x.Id == itemdarec.Id
                                  select x).First();

                // Mappatura fra schedacontabile e schedacomabile model
                GestioneDB.CopiaProprieta(itemdarec, nuovognome);

                //Aggiunta se nuovo

                if (itemdarec.Id == 0)
                    db.schedecontabili.Add(nuovognome);

                //Registrazione dati
                resto = GestioneDB.Salvadati(db);
                 // Restituisco ID inserito
                itemdarec.Id = nuovognome.Id;
                return resto;
            }


        }

        /// <summary>
        /// Links the sub-accounts of the structure (level "S", under its accounts, under its
        /// ledgers) that point to the old card to the new one.
        /// </summary>
        internal bool AggiornaCambioSottoconto(int idstruttura, int? idsottoconto, int idnuovosottoconto)
        {
            using (LibreriaDBContext db = new LibreriaDBContext())
            {
                // The method walks exactly two levels below the structure. With structure 1,
                // ledgers 5 and 6 under it and accounts 10 and 11 under those, only "S" rows whose
                // IdParent is 10 or 11 and whose card equals idsottoconto are relinked. Rows at
                // other depths are left alone, and all changes are saved once. The (int?) casts
                // let Contains compare against the nullable IdParent.
                var mastri = (from x in db.pianoconti where x.IdParent == idstruttura select (int?)x.Id).ToList();
                var conti = (from x in db.pianoconti where mastri.Contains(x.IdParent) select (int?)x.Id).ToList();
                foreach (var item in (from x in db.pianoconti
                                      where conti.Contains(x.IdParent) && x.TipoLivello == "S" && x.IdSchedeContabili == idsottoconto
                                      select x).ToList())
                    item.IdSchedeContabili = idnuovosottoconto;
                return GestioneDB.Salvadati(db);
            }
        }

        /// <summary>
        /// Returns true only when no primanotaconti row has IdSchedaSchedaContabile equal to
        /// idsottoconto; a single match is enough to return false.
        /// </summary>
        internal bool ctrSottoconto(int idsottoconto)
        {
            bool retVal = true;

            //connesione
            using (LibreriaDBContext db = new LibreriaDBContext())

            {
                var ctrarticolo = (from x
                              in db.primanotaconti
                                   where x.IdSchedaSchedaContabile == idsottoconto
                                   select x).FirstOrDefault();
                if (ctrarticolo != null) retVal = false;

                
            }


            return retVal;

        }
    }
}
