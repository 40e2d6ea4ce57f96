using System.Collections.ObjectModel;
using System.Reflection;

namespace Libreria.GestioneTabelle
{
    /// <summary>
    /// Gestore delle tabelle GestoreTabelle.cs
    /// </summary>
    public static class GestoreTabelle
    {
        /// <summary>
        /// Tabella da leggere
        /// </summary>
        static int idtabella = 2;
        /// <summary>
        /// Ordine con cui caricare la tabella
        /// </summary>
        static OrdineTabelle ordinetabella = OrdineTabelle.Descrizione;
        /// <summary>
        /// Valore di default della tabella
        /// </summary>
        static ValoreNullo valorenullo = ValoreNullo.NO;
        /// <summary>
        /// Elenco dei valori caricati dalla tabella
        /// </summary>
        static ObservableCollection<Tabelle> listaTabelle;
        /// <summary>
        /// Stringa di default da utilizzare per Sottotipi
        /// </summary>
        static string sottotipo = string.Empty;

        /// <summary>
        /// Cache filled lazily by GetTabellaTampone, one block of rows per IdTabella. It is never
        /// cleared, so edits to the table rows reach it only if callers clear it themselves.
        /// </summary>
        public static ObservableCollection<Tabelle> TabellaTampone = new();

        /// <summary>
        /// Confronta quali sono i valori di tabella selezionati e restituisce i dati da visualizzare
        /// </summary>
        /// <returns>Una ObservableCollection di Tabelle</returns> 
        static ObservableCollection<Tabelle> GetTabelle()
        {
            // Opens bridator own context each time, so the rows it returns are plain copies with no
            // tracking attached.
            using (var db = new Libreria.DataContext.LibreriaFilesContext())
            {
                // Reads the shared static idtabella, so the overloads must set it before calling
                // here. Concurrent callers share these fields and can mix each other's settings.
                var resultSet = db.tabelle.Where(x => x.IdTipitabelle == idtabella);
                // A value that matches no case leaves the query unsorted, so the database decides
                // the order.
                switch (ordinetabella)
                {
                    case OrdineTabelle.Id:
                        resultSet = resultSet.OrderBy(x => x.Id);
                        break;
                    case OrdineTabelle.Codice:
                        resultSet = resultSet.OrderBy(x => x.Codice);
                        break;
                    case OrdineTabelle.Descrizione:
                        resultSet = resultSet.OrderBy(x => x.Descrizione);
                        break;
                    default:
                        break;
                }
                // A new list on every call. Callers holding an earlier result are not affected.
                listaTabelle = new();
                // The blank entry is added before the query runs, so it always comes first
                // whatever the sort order.
                if (valorenullo == ValoreNullo.SI)
                    listaTabelle.Add(new Tabelle());
                // An empty or null subtype means no filter. With a filter, only rows whose
                // Sottotipo matches exactly are kept.
                if (!string.IsNullOrEmpty(sottotipo))
                    resultSet = resultSet.Where(x => x.Sottotipo == sottotipo);
                // The query runs here, while the context is still open. Enumerating it after the
                // using block would fail.
                foreach (Model.tabelle tabella in resultSet)
                {
                    // Copies the entity into a Tabelle so the result is not tied to the context.
                    Tabelle item = new();
                    item.Id = tabella.Id;
                    item.Codice = tabella.Codice;
                    item.Descrizione = tabella.Descrizione;
                    item.Sottotipo = tabella.Sottotipo;
                    listaTabelle.Add(item);
                }
            }

            //Reimposto le variabili ai parametri di default
            ordinetabella = OrdineTabelle.Descrizione;
            // Resets order, blank entry and subtype after each call, so a setting never carries
            // into the next call. idtabella is not reset and keeps the last table read.
            valorenullo = ValoreNullo.NO;
            sottotipo = string.Empty;
            
            // Returns a copy of listaTabelle, so later calls that replace the static list do not
            // change this result.
            ObservableCollection<Tabelle> result = new(listaTabelle);
            return result;
        }
        /// <summary>
        /// Carica i campi di default da una tabella
        /// </summary>
        /// <param name="id">Identificativo della tabella</param>
        /// <returns>Restituisce un riferimento a tabella con i campi scarichi</returns> 
        public static ObservableCollection<Tabelle> GetTabelle(int id)
        {
            // Uses whatever order, blank-entry and subtype values are current. These are the
            // defaults, because each earlier call resets them.
            idtabella = id;
            return GetTabelle();
        }
        /// <summary>
        /// Carica una referenza di valori a seconda della tabella
        /// </summary>
        /// <param name="tipo">string tabella</param>
        /// <returns>Restituisce un riferimento a tabella con i campi scarichi</returns> 
        public static ObservableCollection<Tabelle> GetTabelle(string tipo)
        {
            using (var db = new Libreria.DataContext.LibreriaFilesContext())
            {
                // First throws if no tipitabelle row has this Tipo. The outer context stays open
                // while GetTabelle opens a second one.
                idtabella = db.tipitabelle.First(x => x.Tipo == tipo).Id;
                return GetTabelle();
            }
        }
        /// <summary>
        /// Carica i campi di default da una tabella con l'ordinamento stabilito per l'utente
        /// </summary>
        /// <param name="id">Identificativo della tabella</param>
        /// <param name="ordine">ordine di caricamento tabella</param>
        /// <returns>Restituisce un riferimento a tabella con i campi scarichi</returns> 
        public static ObservableCollection<Tabelle> GetTabelle(int id, OrdineTabelle ordine)
        {
            idtabella = id;
            ordinetabella = ordine;
            sottotipo = string.Empty;
            return GetTabelle();
        }
        /// <summary>
        /// Carica i campi di default dalla tabella passata come argomento con l'ordinamento stabilito per l'utente
        /// </summary>
        /// <param name="tipo">tipo tabella</param>
        /// <param name="ordine">ordine dei record in visualizzazione</param>
        /// <returns>Restituisce un riferimento a tabella con i campi scarichi</returns> 
        public static ObservableCollection<Tabelle> GetTabelle(string tipo, OrdineTabelle ordine)
        {
            // Must be set before GetTabelle(tipo), which goes straight to the loader without
            // touching ordinetabella.
            ordinetabella = ordine;
            sottotipo = string.Empty;
            return GetTabelle(tipo);
        }
        /// <summary>
        /// Carica i campi di default di una tabella selezionate dall'utente (di tipo numerico) con valore vuoto di riferimento (false/0)
        /// </summary>
        /// <param name="id">Numero riferimento della tabella di riferimento</param>
        /// <param name="nullo">ValoreNullo SI/NO</param>
        /// <returns>Restituisce un riferimento a tabella con i campi scarichi</returns> 
        public static ObservableCollection<Tabelle> GetTabelle(int id, ValoreNullo nullo)
        {
            idtabella = id;
            valorenullo = nullo;
            sottotipo = string.Empty;
            return GetTabelle();
        }
        /// <summary>
        /// Carica i campi di default da una tabella con valore vuoto di riferimento (false/0)
        /// </summary>
        /// <param name="tipo">Tipo rifermiento della tabella</param>
        /// <param name="nullo">ValoreNullo SI/NO</param>
        /// <returns>Restituisce un riferimento a tabella con i campi scarichi</returns> 
        public static ObservableCollection<Tabelle> GetTabelle(string tipo, ValoreNullo nullo)
        {
            // The blank-entry flag is set before the lookup by tipo. The loader reads it and then
            // resets it.
            valorenullo = nullo;
            sottotipo = string.Empty;
            return GetTabelle(tipo);
        }
        /// <summary>
        /// Carica tutti i dati di default di una tabella creando un record null/false
        /// </summary>
        /// <param name="id">Tabella di riferimento</param>
        /// <param name="ordine">Ordine di elemanazione dei campi a video</param>
        /// <param name="nullo">Carica un campo nullo vuoto</param>
        /// <returns>Restituisce un riferimento a tabella con i campi da scaricare</returns> 
        public static ObservableCollection<Tabelle> GetTabelle(int id, OrdineTabelle ordine, ValoreNullo nullo)
        {
            idtabella = id;
            ordinetabella = ordine;
            valorenullo = nullo;
            sottotipo = string.Empty;
            return GetTabelle();
        }
        /// <summary>
        /// Carica tutti i dati di default di una tabella creando un record null/false
        /// </summary>
        /// <param name="tipo">Tabella di riferimento</param>
        /// <param name="ordine">Ordine di elemanazione dei campi a video</param>
        /// <param name="nullo">Carica un campo nullo vuoto</param>
        /// <returns>Restituisce un riferimento a tabella con i campi da scaricare</returns> 
        public static ObservableCollection<Tabelle> GetTabelle(string tipo, OrdineTabelle ordine, ValoreNullo nullo)
        {
            ordinetabella = ordine;
            valorenullo = nullo;
            sottotipo = string.Empty;
            return GetTabelle(tipo);
        }
        /// <summary>
        /// Carica i campi di default di una tabella per il Sottotipo
        /// </summary>
        /// <param name="id">Numero riferimento della tabella di riferimento</param> 
        /// <param name="Sottotipo">Sottotipo</param> 
        /// <returns>Restituisce un riferimento a tabella con i campi scarichi</returns>
        public static ObservableCollection<Tabelle> GetTabelle(int id, string Sottotipo)
        {
            idtabella = id;
            sottotipo = Sottotipo;
            return GetTabelle();
        }
        /// <summary>
        /// Carica i campi di default da una tabella per il Sottotipo
        /// </summary>
        /// <param name="tipo">Tipo rifermiento della tabella</param>
        /// <param name="Sottotipo">Sottotipo</param> 
        /// <returns>Restituisce un riferimento a tabella con i campi scarichi</returns>
        public static ObservableCollection<Tabelle> GetTabelle(string tipo, string Sottotipo)
        {
            // The subtype is set before the lookup, so if First throws, it stays set and filters
            // the next call that does not set bridator own.
            sottotipo = Sottotipo;
            using (var db = new Libreria.DataContext.LibreriaFilesContext())
            {
                idtabella = db.tipitabelle.First(x => x.Tipo == tipo).Id;
                return GetTabelle();
            }
        }
        /// <summary>
        /// Carica i campi di default da una tabella con l'ordinamento stabilito per l'utente
        /// </summary>
        /// <param name="id">Numero riferimento della tabella di riferimento</param>
        /// <param name="ordine">Ordine dei campi caricati</param>
        /// <param name="Sottotipo">Sottotipo</param> 
        /// <returns>Restituisce un riferimento a tabella con i campi scarichi</returns> 
        public static ObservableCollection<Tabelle> GetTabelle(int id, OrdineTabelle ordine, string Sottotipo)
        {
            idtabella = id;
            ordinetabella = ordine;
            sottotipo = Sottotipo;
            return GetTabelle();
        }
        /// <summary>
        /// Carica i campi di default da una tabella con l'ordinamento stabilito per l'utente
        /// </summary>
        /// <param name="tipo">Tipo rifermiento della tabella</param>
        /// <param name="ordine">Ordine dei campi caricati</param>
        /// <param name="Sottotipo">Sottotipo</param>  
        /// <returns>Restituisce un riferimento a tabella con i campi scarichi</returns> 
        public static ObservableCollection<Tabelle> GetTabelle(string tipo, OrdineTabelle ordine, string Sottotipo)
        {
            // Order and subtype are set first and read by the loader once GetTabelle(tipo)
            // resolves the id.
            sottotipo = Sottotipo;
            ordinetabella = ordine;
            return GetTabelle(tipo);
        }
        /// <summary>
        /// Carica i campi di default di una tabella selezionate dall'utente (di tipo numerico) con valore vuoto di riferimento (false/0)
        /// </summary>
        /// <param name="id">Numero riferimento della tabella di riferimento</param>
        /// <param name="nullo">ValoreNullo SI/NO</param> 
        /// <param name="Sottotipo">Sottotipo</param> 
        /// <returns>Restituisce un riferimento a tabella con i campi scarichi</returns> 
        public static ObservableCollection<Tabelle> GetTabelle(int id, ValoreNullo nullo, string Sottotipo)
        {
            idtabella = id;
            valorenullo = nullo;
            sottotipo = Sottotipo;
            return GetTabelle();
        }
        /// <summary>
        /// Carica i campi di default da una tabella con valore vuoto di riferimento (false/0)
        /// </summary>
        /// <param name="tipo">Tipo rifermiento della tabella</param>
        /// <param name="nullo">ValoreNullo SI/NO</param>
        /// <param name="Sottotipo">Sottotipo</param>
        /// <returns>Restituisce un riferimento a tabella con i campi scarichi</returns> 
        public static ObservableCollection<Tabelle> GetTabelle(string tipo, ValoreNullo nullo, string Sottotipo)
        {
            sottotipo = Sottotipo;
            valorenullo = nullo;
            return GetTabelle(tipo);
        }
        /// <summary>
        /// Carica tutti i dati di default di una tabella creando un record null/false
        /// </summary>
        /// <param name="id">Tabella di riferimento</param>
        /// <param name="Sottotipo">Sottotipo</param>
        /// <param name="ordine">Ordine di elemanazione dei campi a video</param>
        /// <param name="nullo">Carica un campo nullo vuoto</param>
        /// <returns>Restituisce un riferimento a tabella con i campi da scaricare</returns> 
        public static ObservableCollection<Tabelle> GetTabelle(int id, OrdineTabelle ordine, ValoreNullo nullo, string Sottotipo)
        {
            // The order of these assignments does not matter, because all of them are read only
            // inside GetTabelle().
            sottotipo = Sottotipo;
            idtabella = id;
            ordinetabella = ordine;
            valorenullo = nullo;
            return GetTabelle();
        }
        /// <summary>
        /// Carica tutti i dati di default di una tabella creando un record null/false
        /// </summary>
        /// <param name="tipo">Tabella di riferimento</param>
        /// <param name="Sottotipo">Sottotipo</param>
        /// <param name="ordine">Ordine di elemanazione dei campi a video</param>
        /// <param name="nullo">Carica un campo nullo vuoto</param>
        /// <returns>Restituisce un riferimento a tabella con i campi da scaricare</returns> 
        public static ObservableCollection<Tabelle> GetTabelle(string tipo, OrdineTabelle ordine, ValoreNullo nullo, string Sottotipo)
        {
            sottotipo = Sottotipo;
            ordinetabella = ordine;
            valorenullo = nullo;
            return GetTabelle(tipo);
        }
        /// <summary>
        /// Carica tutti i dati di una tabella della CONTABILITA nella Tabella tampone
        /// </summary>
        /// <param name="idtabella">Tabella da caricare</param>
        private static void CaricaTabellaTampone(int idtabella)
        {
            // Any blank-entry or subtype left over is ignored, because the previous call reset
            // them. Each entry is tagged with bridator source table before it is cached.
            var tabella = GestoreTabelle.GetTabelle(idtabella);
            foreach (var v in tabella)
            {
                v.IdTabella = idtabella;
                GestoreTabelle.TabellaTampone.Add(v);
            }
        }

        /// <summary>
        /// Restituisce le informazioni delle tabelle della CONTABILITA dalla tabella tampone
        /// </summary>
        /// <param name="idtabella">Tabella da caricare</param>
        public static ObservableCollection<Tabelle> GetTabellaTampone(int idtabella)
        {
            // Cached again whenever nothing is stored for this id. A table with no rows is
            // therefore read from the database on every call.
            if (TabellaTampone.Where(x => x.IdTabella == idtabella).Count() == 0)
                CaricaTabellaTampone(idtabella);

            // A new collection over the cached items. Changing a returned item changes the cached
            // one too, because they are the same objects.
            return new ObservableCollection<Tabelle>(TabellaTampone.Where(x => x.IdTabella == idtabella));
        }
        /// <summary>
        /// Ottiene la descrizione di un singolo campo 
        /// </summary>
        /// <param name="id">ID da cercare</param>
        /// <returns>Descrizione del campo</returns> 
        public static string GetDescrizione(int id)
        {
            using (var db = new Libreria.DataContext.LibreriaFilesContext())
            {
                // An unknown id gives an empty string, not an exception.
                var resultSet = db.tabelle.FirstOrDefault(x => x.Id == id);
                return resultSet == null ? string.Empty : resultSet.Descrizione;
            }
        }
        /// <summary>
        /// Ottiene il codice di un singolo campo a seconda del campo
        /// </summary>
        /// <param name="id">ID da cercare</param>
        /// <returns>Codice del campo</returns> 
        public static string GetCodice(int id)
        {
            using (var db = new Libreria.DataContext.LibreriaFilesContext())
            {
                // Same rule as GetDescrizione: an id that is not found returns string.Empty.
                var resultSet = db.tabelle.FirstOrDefault(x => x.Id == id);
                return resultSet == null ? string.Empty : resultSet.Codice;
            }
        }
        /// <summary>
        /// Carica una collection con tutti i colori
        /// </summary>
        public static ObservableCollection<Tabelle> GetColori()
        {
            ObservableCollection<Tabelle> resultset = new();
            // Lists every public static property of Brushes, and so every named WPF colour. Only
            // the name goes into Descrizione, and Id stays 0.
            PropertyInfo[] properties = typeof(System.Windows.Media.Brushes).GetProperties();
            foreach (PropertyInfo propertyInfo in properties)
            {
                resultset.Add(new Tabelle { Descrizione = propertyInfo.Name });
            }
            return resultset;
        }
    }
}
