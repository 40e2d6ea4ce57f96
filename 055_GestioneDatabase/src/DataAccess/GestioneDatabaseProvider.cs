/*
 * Maps the Entity Framework entities of LibreriaCreaTabelleContext (dbase, tabelledb, campi,
 * tipicampo) to the UI model types and writes edits back to them. Every method opens its own
 * short-lived context, so no tracked entity outlives a call. The database list is loaded once in
 * the constructor and returned as the same collection each time, while tables, fields and field
 * types are re-read on request. The save methods insert when no row matches the given Id, update
 * otherwise, and copy a generated Id back onto the model object. Foreign-key lookups search the Fk
 * text of fields to find which tables point at a given table.
 */
using GestioneDatabase.Model;
using Libreria;
using Libreria.DataContext;
using Libreria.Model;
using System.Collections.ObjectModel;

namespace GestioneDatabase.DataAccess
{
    public partial class GestioneDatabaseProvider
    {

        /// <summary>
        /// Working list that GetTabelleDB clears and refills on every call; callers get a sorted
        /// copy, not this instance.
        /// </summary>
        ObservableCollection<TabelleDB> LTabelleDB = new ObservableCollection<TabelleDB>();
        /// <summary>
        /// Databases loaded once by CaricaDati, with the "Tutti" entry first; GetDBase hands out
        /// this same instance.
        /// </summary>
        ObservableCollection<DBase> LDBase = new ObservableCollection<DBase>();
        ObservableCollection<Campi>? listacampi = new ObservableCollection<Campi>();
        /// <summary>
        /// Shared list of field types; GetTipiCampi refills it and returns it directly, so new
        /// types added by AggiornaTipiCampi show up in the collection callers already hold.
        /// </summary>
        ObservableCollection<TipiCampi>? listatipicampi = new ObservableCollection<TipiCampi>();
        public GestioneDatabaseProvider()
        {
            // The database list is filled only here, so databases added later in storage do not
            // appear until a new provider is built.
            CaricaDati();
        }

        private void CaricaDati()
        {
            using (LibreriaCreaTabelleContext db = new())
            {
                // Aggiungo il campo TUTTI
                DBase tutti = new DBase() { Descrizione = "Tutti" };
                // The "Tutti" entry gets no Id, so its Id keeps the type's default;
                // GetTabelleDB(DBase, string) skips the database filter when the Id is 0.
                LDBase.Add(tutti);

                // aggiungo i database
                List<dbase> LTDBase = db.dbase.ToList();
                foreach (dbase itemdbase in LTDBase)
                {
                    DBase db1 = new();
                    db1.Id = itemdbase.Id;
                    db1.Descrizione = itemdbase.NomeDbase;
                    LDBase.Add(db1);
                }
            }
        }

        /// <summary>
        /// Rebuilds the table list from storage on each call and returns it sorted by Nome.
        /// </summary>
        public ObservableCollection<TabelleDB> GetTabelleDB()
        {
            LTabelleDB.Clear();

            using (LibreriaCreaTabelleContext db = new LibreriaCreaTabelleContext())
            {
                // Inner join: a table whose IdDbase has no matching dbase row is left out of the
                // result.
                var lista = from Ttab in db.tabelledb
                            join Tdb in db.dbase on Ttab.IdDbase equals Tdb.Id
                            select new { tabella = Ttab, dbase = Tdb };

                foreach (var itemInfo in lista)
                {
                    var itemt = new TabelleDB();
                    itemt.Id = itemInfo.tabella.Id;
                    itemt.Nome = itemInfo.tabella.Nome;
                    itemt.Descrizione = itemInfo.tabella.Descrizione;
                    itemt.Annotazioni = itemInfo.tabella.Annotazioni;
                    itemt.IdDbase = itemInfo.tabella.IdDbase;
                    var itemb = new DBase();
                    itemb.Id = itemInfo.dbase.Id;
                    itemb.Descrizione = itemInfo.dbase.NomeDbase;
                    itemt.DataBase = itemb;
                    itemt.swObsoleto = itemInfo.tabella.swObsoleto;
                    LTabelleDB.Add(itemt);
                }
            }

            // A new collection is returned, so sorting never touches LTabelleDB and callers do not
            // share it.
            ObservableCollection<TabelleDB> LTabelleDB1 = new ObservableCollection<TabelleDB>(LTabelleDB.OrderBy(x => x.Nome));

            return LTabelleDB1;
        }


        /// <summary>
        /// Narrows the full table list by database and then by name; both filters build new
        /// collections, so the result is never the shared list.
        /// </summary>
        public ObservableCollection<TabelleDB> GetTabelleDB(DBase dBase, string filtrotabella)
        {
            ObservableCollection<TabelleDB> lista = new ObservableCollection<TabelleDB>();
            lista = GetTabelleDB();
            if (dBase.Id != 0)
                lista = new ObservableCollection<TabelleDB>(lista.Where(x => x.DataBase.Id == dBase.Id).OrderBy(o => o.Nome));
            if (!string.IsNullOrEmpty(filtrotabella))
                lista = new ObservableCollection<TabelleDB>(lista.Where(x => x.Nome.ToUpper().Contains(filtrotabella.ToUpper())));
            return lista;
        }


        public ObservableCollection<DBase> GetDBase()
        {

            return LDBase;
        }

        /// <summary>
        /// Upsert: when no stored row has tab.Id, a new row is added; otherwise the existing row is
        /// overwritten with the model's values.
        /// </summary>
        public void AggiornaTabelleDB(TabelleDB tab)
        {
            using (LibreriaCreaTabelleContext db = new())
            {
                tabelledb? x = db.tabelledb.FirstOrDefault(z => z.Id == tab.Id);
                if (x == null)
                {
                    x = new tabelledb();
                    db.tabelledb.Add(x);
                }
                x.Nome = tab.Nome;
                x.Descrizione = tab.Descrizione;
                x.Annotazioni = tab.Annotazioni;
                // The stored column takes a byte, so the database Id is narrowed here.
                x.IdDbase = (byte)tab.DataBase.Id;
                db.SaveChanges();
                // Only a new table takes the generated key after SaveChanges and is appended to
                // the working list.
                if (tab.Id == 0)
                {
                    tab.Id = x.Id;
                    LTabelleDB.Add(tab);
                }
            }
        }

        /// <summary>
        /// Deletes the table's fields and then the table itself, all saved by one SaveChanges, so
        /// no field rows are left pointing at a removed table.
        /// </summary>
        public void CancellaTabelleDB(TabelleDB tab)
        {
            using (LibreriaCreaTabelleContext db = new())
            {
                IQueryable<campi> lista = db.campi.Where(x => x.IdTabelle == tab.Id);
                foreach (campi item in lista) db.campi.Remove(item);
                var dati = db.tabelledb.FirstOrDefault(z => z.Id == tab.Id);
                if (dati != null) db.tabelledb.Remove(dati);
                db.SaveChanges();
            }
            return;
        }


        /// <summary>
        /// Reads one table's fields in Progressivo order, joined to tipicampo to get the type name;
        /// a field whose IdTipiCampo has no type row is dropped by the inner join.
        /// </summary>
        internal ObservableCollection<Campi> GetCampi(TabelleDB tabella)
        {
            ObservableCollection<Campi> lista = new ObservableCollection<Campi>();
            using (LibreriaCreaTabelleContext db = new LibreriaCreaTabelleContext())
            {
                var righe = from Tcampi in db.campi
                            join Ttipo in db.tipicampo on Tcampi.IdTipiCampo equals Ttipo.Id
                            where Tcampi.IdTabelle == tabella.Id
                            orderby Tcampi.Progressivo
                            select new { campo = Tcampi, tipo = Ttipo.Tipo };
                foreach (var item in righe)
                {
                    lista.Add(new Campi
                    {
                        Id = item.campo.Id,
                        IdTabella = item.campo.IdTabelle,
                        DescrizTabella = tabella.Nome,
                        Progressivo = item.campo.Progressivo,
                        Nome = item.campo.Nome,
                        IdTipiCampi = item.campo.IdTipiCampo,
                        DescrizTipiCampi = item.tipo,
                        Lunghezza = item.campo.Lunghezza,
                        Isnull = item.campo.Isnull,
                        PK = item.campo.Pk,
                        Auto = item.campo.Auto,
                        FK = item.campo.Fk,
                        Annotazioni = item.campo.Annotazioni,
                        ToUpper = item.campo.ToUpper,
                        RiempiConZeri = item.campo.RiempiConZeri,
                        NomeFk = item.campo.NomeFk,
                        swObsoleto = item.campo.swObsoleto
                    });
                }
            }
            return lista;
        }

        /// <summary>
        /// Same case-insensitive substring filter on field names as the table filter; an empty
        /// filter returns every field of the table.
        /// </summary>
        internal ObservableCollection<Campi> GetCampiFiltrati(TabelleDB tabellacorrente, string filtrocampi)
        {
            ObservableCollection<Campi> lista = GetCampi(tabellacorrente);
            if (!string.IsNullOrEmpty(filtrocampi))
                lista = new ObservableCollection<Campi>(lista.Where(x => x.Nome.ToUpper().Contains(filtrocampi.ToUpper())));
            return lista;
        }

        /// <summary>
        /// Clears and refills the shared list, then returns that same instance.
        /// </summary>
        internal ObservableCollection<TipiCampi> GetTipiCampi()
        {
            listatipicampi.Clear();
            using (LibreriaCreaTabelleContext db = new LibreriaCreaTabelleContext())
            {
                foreach (tipicampo itemtc in db.tipicampo)
                {
                    var tc = new TipiCampi();
                    tc.Id = itemtc.Id;
                    tc.Tipo = itemtc.Tipo;
                    tc.AbilitaLunghezza = itemtc.AbilitaLunghezza;
                    tc.AbilitaToUpper = itemtc.AbilitaToUpper;
                    tc.AbilitaRiempiConZeri = itemtc.AbilitaRiempiConZeri;
                    listatipicampi.Add(tc);
                }
            }

            ObservableCollection<TipiCampi>? LTipiCampi1 = listatipicampi;
            return LTipiCampi1;
        }

        /// <summary>
        /// Upsert of a field by Id, same as AggiornaTabelleDB, but it does not touch any cached
        /// list.
        /// </summary>
        public void AggiornaCampi(Campi campo)
        {
            using (LibreriaCreaTabelleContext db = new())
            {
                campi? x = db.campi.FirstOrDefault(z => z.Id == campo.Id);
                if (x == null)
                {
                    x = new campi();
                    db.campi.Add(x);
                }
                x.IdTabelle = campo.IdTabella;
                x.Progressivo = campo.Progressivo;
                x.Nome = campo.Nome;
                x.IdTipiCampo = campo.IdTipiCampi;
                x.Lunghezza = campo.Lunghezza;
                x.Isnull = campo.Isnull;
                x.Pk = campo.PK;
                x.Auto = campo.Auto;
                x.Fk = campo.FK;
                x.Annotazioni = campo.Annotazioni;
                x.ToUpper = campo.ToUpper;
                x.RiempiConZeri = campo.RiempiConZeri;
                x.swObsoleto = campo.swObsoleto;
                x.NomeFk = campo.NomeFk;
                db.SaveChanges();
                // Always copies the key back, so a new field gets bridator generated Id and a later
                // save updates instead of inserting again.
                campo.Id = x.Id;
            }
        }

        /// <summary>
        /// If no row has the Id, nothing is removed and SaveChanges has nothing to write.
        /// </summary>
        public void CancellaCampi(Campi campo)
        {
            using (LibreriaCreaTabelleContext db = new())
            {
                campi? x = db.campi.FirstOrDefault(z => z.Id == campo.Id);
                if (x != null) db.campi.Remove(x);
                db.SaveChanges();
            }
        }

        /// <summary>
        /// Upsert of a field type; a new type takes its generated Id and is appended to the shared
        /// list returned by GetTipiCampi.
        /// </summary>
        public void AggiornaTipiCampi(TipiCampi tipocampo)
        {
            using (LibreriaCreaTabelleContext db = new())
            {
                tipicampo? x = db.tipicampo.FirstOrDefault(z => z.Id == tipocampo.Id);
                if (x == null)
                {
                    x = new tipicampo();
                    db.tipicampo.Add(x);
                }
                x.Tipo = tipocampo.Tipo;
                x.AbilitaLunghezza = tipocampo.AbilitaLunghezza;
                x.AbilitaToUpper = tipocampo.AbilitaToUpper;
                x.AbilitaRiempiConZeri = tipocampo.AbilitaRiempiConZeri;
                db.SaveChanges();
                if (tipocampo.Id == 0)
                {
                    tipocampo.Id = x.Id;
                    listatipicampi.Add(tipocampo);
                }
            }
        }

        /// <summary>
        /// Next free Progressivo for a table: the highest existing value plus one. With values 1, 2
        /// and 5 the result is 6. With no fields, Max over the nullable cast gives null, which
        /// becomes 0, so the first field gets 1.
        /// </summary>
        internal short GetUltimoProgressivo(int id)
        {
            short resutl;
            using (LibreriaCreaTabelleContext db = new LibreriaCreaTabelleContext())
            {
                resutl = (short)((db.campi.Where(x => x.IdTabelle == id).Max(x => (short?)x.Progressivo) ?? 0) + 1);
            }
            return resutl;
        }

        /// <summary>
        /// Deletes a field type by Id. An Id with no row leaves storage unchanged.
        /// </summary>
        public void CancellaTipiCampi(TipiCampi tipocampo)
        {
            using (LibreriaCreaTabelleContext db = new())
            {
                tipicampo? x = db.tipicampo.FirstOrDefault(z => z.Id == tipocampo.Id);
                if (x != null) db.tipicampo.Remove(x);
                db.SaveChanges();
            }
        }

        /// <summary>
        /// Lists the tables whose fields have an Fk ending in "." plus the given table name. Both
        /// sides are compared lower-cased and the Fk is trimmed.
        /// </summary>
        internal List<string> GetTabellefk(string nometabella,bool swcampo)
        {
            nometabella = nometabella.Trim().ToLower();
            List<string> lista = new List<string>();

            using (LibreriaCreaTabelleContext db = new LibreriaCreaTabelleContext())
            {
                // per le fk utilizzo il campo NomeFk
                var risultato = (from Tcampi in db.campi
                                 join Ttabella in db.tabelledb on Tcampi.IdTabelle equals Ttabella.Id
                                 where !string.IsNullOrEmpty(Tcampi.Fk) && Tcampi.Fk.ToLower().Trim().EndsWith("." + nometabella)
                                 select new { NomeTabella = Ttabella.Nome.ToLower(), NomeCampo = Tcampi.Nome, NomeFk = Tcampi.NomeFk }).ToList();
                foreach (var item in risultato)
                {
                    // Example: table "Ordini" with NomeFk "cli" and field "IdCliente" gives
                    // "ordini_cli", or "ordini_cli|IdCliente" when swcampo is true.
                    string valore = item.NomeTabella;
                    if (!string.IsNullOrEmpty(item.NomeFk)) valore = valore + "_" + item.NomeFk;
                    if (swcampo) valore = valore + "|" + item.NomeCampo;
                    lista.Add(valore);
                }
            }

            return lista;
        }

        /// <summary>
        /// Builds a text report of every field whose Fk equals nomefk exactly, one line per field.
        /// It returns an empty string when none match.
        /// </summary>
        internal string LeggiUtilizzoFK(string nomefk)
        {
            string result= string.Empty;
            using (LibreriaCreaTabelleContext db = new LibreriaCreaTabelleContext())
            {
                var risultato = (from Tcampi in db.campi
                                 join Ttabella in db.tabelledb on Tcampi.IdTabelle equals Ttabella.Id
                                 where !string.IsNullOrEmpty(Tcampi.Fk) && Tcampi.Fk == nomefk
                                 select new { NomeTabella = Ttabella.Nome, NomeCampo = Tcampi.Nome }).ToList();
                foreach (var item in risultato)
                {
                    // The table name is padded to 40 characters, so the field names after " - "
                    // line up in a column.
                    string valore = FunzioniStringhe.PadRight(item.NomeTabella, 40);
                    if (!string.IsNullOrEmpty(item.NomeCampo)) valore = valore + " - " + item.NomeCampo;
                    result = result + valore + Environment.NewLine;
                }
            }
            
            return result;
        }
    }
}
