/*
 * Hands out bank, slip and slip-line lists for a given database and activity. Every call builds a
 * fresh clsLetturaContabilizzazioneDistinte and returns its result. The only state kept between
 * calls is the status object, which every reader created here receives.
 */
using System.Collections.Generic;
using Libreria;
using ContabilizzazioneDistinte.Models;

namespace ContabilizzazioneDistinte.DataAccess
{
    /// <summary>
    /// Entry point the view model uses to read banks, slips and their due-date lines; each call
    /// opens bridator own reader and database context.
    /// </summary>
    public class ContabilizzazioneDistinteProvider
    {
        #region Variabili membro private
        private IStatus statusP = new TStatusConsole();
        #endregion

        #region Metodi costruttori e distruttori
        /// <summary>
        /// Without arguments the provider reports through a new console status, set by way of the
        /// other constructor.
        /// </summary>
        public ContabilizzazioneDistinteProvider()
            : this(new TStatusConsole())
        { }

        public ContabilizzazioneDistinteProvider(IStatus status)
        {
            // Replaces the console status set by the field initializer; the value is stored as
            // given, with no null check.
            statusP = status;
        }
        #endregion

        #region Metodi di Lettura e Scrittura
        public IEnumerable<ContabilizzazioneDistinteM> ListaDistinte(string databaseName, int codAttivita, int codBanca)
        {
            clsLetturaContabilizzazioneDistinte oUtility = new clsLetturaContabilizzazioneDistinte(statusP, databaseName, codAttivita, codBanca);
            return oUtility.ListaDistinte(databaseName, codAttivita);
        }

        public IEnumerable<ContabilizzazioneDistinteDettM> ListaDettagliDistinte(string databaseName, int codAttivita, int codBanca)
        {
            clsLetturaContabilizzazioneDistinte oUtility = new clsLetturaContabilizzazioneDistinte(statusP, databaseName, codAttivita, codBanca);
            return oUtility.ListaDettagliDistinte(databaseName, codAttivita);
        }

        public IEnumerable<Banca> ListaBanche(string databaseName, int codAttivita)
        {
            // Banks are listed for the whole activity, so this uses the reader constructor without
            // a bank code, which passes 0.
            clsLetturaContabilizzazioneDistinte oUtility = new clsLetturaContabilizzazioneDistinte(statusP, databaseName, codAttivita);
            return oUtility.ListaBanche(databaseName, codAttivita);
        }
        #endregion
    }
}
