/*
 * Runs the read-only Entity Framework Core queries behind the posting screen: slips, slip lines
 * and banks, each filtered by activity code. Every query method takes the database name and
 * activity code as arguments and opens a Context on that database. It projects the matching rows
 * into new objects and materializes them with ToList before the context is disposed. On any error
 * it shows a message box and then rethrows, so the caller still receives the exception.
 */
using System;
using System.Windows;
using System.Collections;
using System.Collections.Generic;
using System.Diagnostics;
using System.Linq;
using Microsoft.EntityFrameworkCore;

using Contabilita;
using GestioneAnagrafica;
using Libreria;
using SolveMex.EF;
using SolveMex.EF.Models;
using ContabilizzazioneDistinte.Models;

namespace ContabilizzazioneDistinte.DataAccess
{
    /// <summary>
    /// Read-only queries for the posting screen; each method opens and disposes bridator own context, so
    /// instances hold no open connection between calls.
    /// </summary>
    public class clsLetturaContabilizzazioneDistinte
    {
        #region Variabili Membro
        private IStatus status = new TStatusConsole();
        private string dbLocale;
        /// <summary>
        /// Stays -1 only until a constructor runs; both constructors overwrite it with the activity
        /// code given.
        /// </summary>
        private int localeAttivitaCodice = -1;
        #endregion

        #region Metodi Costruttori e Distruttori
        /// <summary>
        /// Chains to the four-argument constructor with a bank code of 0.
        /// </summary>
        public clsLetturaContabilizzazioneDistinte(IStatus status, string dbLocale, int codAttivita)
            : this(status, dbLocale, codAttivita, 0)
        {
        }

        public clsLetturaContabilizzazioneDistinte(IStatus status, string dbLocale, int codAttivita, int codBanca)
        {
            System.Diagnostics.Debug.Print("clsDatiContabilita.clsDatiContabilita costruttore");

            try
            {
                this.status = status;

                this.dbLocale = dbLocale;
                this.localeAttivitaCodice = codAttivita;
            }
            catch (Exception ex)
            {
                System.Diagnostics.Debug.Print("clsDatiContabilita.clsDatiContabilita errore: " + ex.Message);
                // Rethrows the same exception object, so construction fails for the caller after
                // the debug trace is written.
                throw ex;
            }
        }
        #endregion
        public IEnumerable<ContabilizzazioneDistinteM> ListaDistinte(string databaseName, int codAttivita)
        {
            try
            {
                using (Context primaDbContext = new Context(databaseName))
                {
                    // The filter runs in the database query, so rows of other activities are never
                    // loaded; for example, a slip with CodAttivita 2 is skipped when codAttivita
                    // is 1.
                    var query =
                    from dist in primaDbContext.Distinte
                    where dist.CodAttivita == codAttivita
                    select new ContabilizzazioneDistinteM
                    {
                        IDDistinta = dist.IDDistinta,
                        CodBanca = dist.CodBanca,
                        Descrizione = dist.Descrizione,
                        CodValuta = dist.CodValuta,
                        Contabilizzata = dist.Contabilizzata,
                        ValoreDistinta = dist.ValoreDistinta
                    };
                    // ToList runs the query while the context is still open; a deferred query
                    // returned from inside the using block would be enumerated only after
                    // disposal.
                    return query.ToList();
                }
            }
            catch (Exception ex)
            {
                // The user sees the message first, then the exception propagates to whoever called
                // the provider.
                MessageBox.Show($"Errore in leggiDistinte: {ex.Message} - programma terminato");
                throw ex;
            }
        }

        public IEnumerable<ContabilizzazioneDistinteDettM> ListaDettagliDistinte(string databaseName, int codAttivita)
        {
            try
            {
                using (Context primaDbContext = new Context(databaseName))
                {
                    // Only the slip id, line number and due date are copied; other columns of
                    // DistinteDett are not read.
                    var query =
                    from dist in primaDbContext.DistinteDett
                    where dist.CodAttivita == codAttivita
                    select new ContabilizzazioneDistinteDettM
                    {
                        IDDistinta = dist.IDDistinta,
                        NumeroRiga = dist.NumeroRiga,
                        Scadenza = dist.Scadenza,
                    };
                    return query.ToList();
                }
            }
            catch (Exception ex)
            {
                MessageBox.Show($"Errore in leggiDistinte: {ex.Message} - programma terminato");
                throw ex;
            }
        }

        /// <summary>
        /// Projects into new Banca objects with only the listed columns copied; any other property
        /// keeps bridator default value.
        /// </summary>
        public IEnumerable<Banca> ListaBanche(string databaseName, int codAttivita)
        {
            try
            {
                using (Context primaDbContext = new Context(databaseName))
                {
                    var query =
                    from banca in primaDbContext.Banca
                    where banca.CodAttivita == codAttivita
                    select new Banca
                    {
                        // CodAttivita is copied from the row, so every returned bank carries the
                        // same activity code that selected it.
                        CodAttivita = banca.CodAttivita,
                        IDBanca = banca.IDBanca,
                        Banca1 = banca.Banca1,
                        Filiale = banca.Filiale,
                        CAB = banca.CAB,
                        Deposito = banca.Deposito,
                        CC = banca.CC,
                        CIN = banca.CIN,
                        SWIBAN = banca.SWIBAN,
                        ABI = banca.ABI,
                        Lingua = banca.Lingua,
                        DDatabaseUM = banca.DDatabaseUM,
                        ControlloBilancio = banca.ControlloBilancio,
                        ContoPortafoglioIn = banca.ContoPortafoglioIn,
                        Indirizzo = banca.Indirizzo,
                        Telefono = banca.Telefono,

                    };
                    // An activity with no banks yields an empty list rather than null.
                    return query.ToList();
                }
            }
            catch (Exception ex)
            {
                MessageBox.Show($"Errore in leggiDistinte: {ex.Message} - programma terminato");
                throw ex;
            }
        }
    }
}
