using Libreria.DataContext;
using Microsoft.EntityFrameworkCore;
using System;
using System.Collections.ObjectModel;
using System.Linq;
using System.Reflection;
using System.Windows;

namespace Libreria
{
    /// <summary>
    /// Passaggio dei dati tra le tabelle di Entity Framework e le classi dei programmi: copia
    /// delle proprietà, caricamento di una tabella intera, salvataggio con la gestione degli errori.
    /// </summary>
    public static class GestioneDB
    {
        /// <summary>
        /// Copia in destinazione ogni proprietà leggibile di origine che in destinazione abbia lo
        /// stesso nome e sia scrivibile. Un valore di tipo diverso viene convertito quando è
        /// possibile (int in short, short? in int...), altrimenti la proprietà resta com'è; un
        /// valore mancante non viene scritto in una proprietà che non lo ammette. Restituisce la
        /// destinazione.
        /// </summary>
        public static TDestinazione CopiaProprieta<TOrigine, TDestinazione>(TOrigine origine, TDestinazione destinazione)
        {
            return CopiaProprieta(origine, destinazione, false);
        }

        /// <summary>
        /// Come sopra; con escludiid la chiave Id non viene copiata, così la destinazione può
        /// diventare una riga nuova (un clone) con una chiave sua.
        /// </summary>
        public static TDestinazione CopiaProprieta<TOrigine, TDestinazione>(TOrigine origine, TDestinazione destinazione, bool escludiid)
        {
            if (origine == null || destinazione == null)
                return destinazione;
            Type tipodestinazione = destinazione.GetType();
            foreach (PropertyInfo proprietaorigine in origine.GetType().GetProperties(BindingFlags.Public | BindingFlags.Instance))
            {
                if (!proprietaorigine.CanRead || proprietaorigine.GetIndexParameters().Length > 0)
                    continue;
                if (escludiid && proprietaorigine.Name == "Id")
                    continue;
                PropertyInfo proprietadestinazione = tipodestinazione.GetProperty(proprietaorigine.Name, BindingFlags.Public | BindingFlags.Instance);
                if (proprietadestinazione == null || !proprietadestinazione.CanWrite || proprietadestinazione.GetSetMethod() == null
                    || proprietadestinazione.GetIndexParameters().Length > 0)
                    continue;
                object valore = proprietaorigine.GetValue(origine);
                if (ConvertiValore(valore, proprietadestinazione.PropertyType, out object convertito))
                    proprietadestinazione.SetValue(destinazione, convertito);
            }
            return destinazione;
        }

        private static bool ConvertiValore(object valore, Type tipo, out object convertito)
        {
            convertito = null;
            Type tiposottostante = Nullable.GetUnderlyingType(tipo);
            if (valore == null)
                return !tipo.IsValueType || tiposottostante != null;
            if (tipo.IsInstanceOfType(valore))
            {
                convertito = valore;
                return true;
            }
            Type tipofinale = tiposottostante ?? tipo;
            try
            {
                if (tipofinale.IsEnum)
                    convertito = Enum.ToObject(tipofinale, valore);
                else if (valore is IConvertible && typeof(IConvertible).IsAssignableFrom(tipofinale))
                    convertito = Convert.ChangeType(valore, tipofinale);
                else
                    return false;
                return true;
            }
            catch (Exception)
            {
                return false;
            }
        }

        /// <summary>
        /// Vero se almeno una proprietà semplice (numeri, date, testi) presente in entrambi gli
        /// oggetti ha un valore diverso: dice se l'elemento è stato modificato rispetto all'originale.
        /// </summary>
        public static bool ControlloModifica<TOriginale, TCorrente>(TOriginale originale, TCorrente corrente)
        {
            if (originale == null || corrente == null)
                return !ReferenceEquals(originale, corrente);
            Type tipocorrente = corrente.GetType();
            foreach (PropertyInfo proprieta in originale.GetType().GetProperties(BindingFlags.Public | BindingFlags.Instance))
            {
                if (!proprieta.CanRead || proprieta.GetIndexParameters().Length > 0)
                    continue;
                Type tipo = Nullable.GetUnderlyingType(proprieta.PropertyType) ?? proprieta.PropertyType;
                if (!(tipo.IsPrimitive || tipo.IsEnum || tipo == typeof(string) || tipo == typeof(decimal) || tipo == typeof(DateTime) || tipo == typeof(TimeSpan)))
                    continue;
                PropertyInfo altra = tipocorrente.GetProperty(proprieta.Name, BindingFlags.Public | BindingFlags.Instance);
                if (altra == null || !altra.CanRead || altra.GetIndexParameters().Length > 0)
                    continue;
                if (!Equals(proprieta.GetValue(originale), altra.GetValue(corrente)))
                    return true;
            }
            return false;
        }

        /// <summary>
        /// Salva le modifiche del contesto. Un errore del database viene mostrato all'utente e
        /// dà false; le modifiche restano nel contesto.
        /// </summary>
        public static bool Salvadati(DbContext context)
        {
            try
            {
                context.SaveChanges();
                return true;
            }
            catch (Exception ex)
            {
                Exception interna = ex;
                while (interna.InnerException != null)
                    interna = interna.InnerException;
                MessageBox.Show("Errore nel salvataggio dei dati: " + interna.Message, InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Error);
                return false;
            }
        }

        /// <summary>
        /// Tutte le righe della tabella TEntity del database corrente, copiate in oggetti TDest.
        /// Senza contesto se ne apre uno nuovo, chiuso alla fine.
        /// </summary>
        public static ObservableCollection<TDest> CaricaDati<TDest, TEntity>(LibreriaDBContext context = null)
            where TDest : new()
            where TEntity : class
        {
            if (context != null)
                return Carica<TDest, TEntity>(context);
            using (LibreriaDBContext nuovo = new LibreriaDBContext())
                return Carica<TDest, TEntity>(nuovo);
        }

        /// <summary>Come CaricaDati, dalla tabella TEntity del database Files.</summary>
        public static ObservableCollection<TDest> CaricaDatiFiles<TDest, TEntity>()
            where TDest : new()
            where TEntity : class
        {
            using (LibreriaFilesContext context = new LibreriaFilesContext())
                return Carica<TDest, TEntity>(context);
        }

        private static ObservableCollection<TDest> Carica<TDest, TEntity>(DbContext context)
            where TDest : new()
            where TEntity : class
        {
            ObservableCollection<TDest> lista = new ObservableCollection<TDest>();
            foreach (TEntity riga in context.Set<TEntity>().AsNoTracking().ToList())
            {
                TDest elemento = new TDest();
                CopiaProprieta(riga, elemento);
                lista.Add(elemento);
            }
            return lista;
        }
    }
}
