/*
 * Reads records for the company selected in InfoGlobali.IdAziendaCorrente and maps them from
 * Libreria.Model entities to BilancioCEE.Model types. Each method opens its own LibreriaDBContext
 * and finishes all reads before disposing it. The methods share no state other than that global
 * company id, so they can be called in any order.
 */
using Libreria;
using System.Linq;
using System.Collections.ObjectModel;
using Libreria.Model;
using System.Data.Common;
using GestioneAnagrafica.DataAccess;
using BilancioCEE.Model;
using Libreria.DataContext;

namespace BilancioCEE.DataAccess
{
    public partial class BilancioCEEProvider
    { 
        /// <summary>
        /// Picks the current company's activity with the lowest Codice among those whose
        /// swAttivitaNoContabile is false or null. First throws InvalidOperationException when the
        /// company has no such activity, so callers never get a partially empty row for a missing
        /// company.
        /// </summary>
        public Aziendeattivita CaricaAttivita()
        {
            BilancioCEE.Model.Aziendeattivita row = new BilancioCEE.Model.Aziendeattivita();
            using (LibreriaDBContext contesto = new LibreriaDBContext())
            {
                Libreria.Model.aziendeattivita attivitaDB = contesto.aziendeattivita.OrderBy(c => c.Codice).First(x => x.IdAziende == InfoGlobali.IdAziendaCorrente && (x.swAttivitaNoContabile==false || x.swAttivitaNoContabile == null));

                // The query already excludes rows flagged true, so for the row found this check
                // passes and every listed field is copied onto row.
                if (attivitaDB.swAttivitaNoContabile != true)
                {
                    row.Id = attivitaDB.Id;
                    row.Codice = attivitaDB.Codice;
                    row.Descrizione = attivitaDB.Descrizione;
                    row.DataInizioAttivita = attivitaDB.DataInizioAttivita;
                    row.DataFineAttivita = attivitaDB.DataFineAttivita;
                    row.Atecofin2007 = attivitaDB.Atecofin2007;
                    row.DescrizioneAttivita2007 = attivitaDB.DescrizioneAttivita2007;
                    row.Atecofin2025 = attivitaDB.Atecofin2025;
                    row.DescrizioneAttivita2025 = attivitaDB.DescrizioneAttivita2025;
                }
            }
            return row;
        }

        /// <summary>
        /// Returns the first office-holder row of the current company whose Carica code is 1, 2, 3,
        /// 7 or 13, or null if there is none. FirstOrDefault has no ordering, so when several rows
        /// match, the one returned depends on the database.
        /// </summary>
        public Aziendecarichprinevani LeggiRappresentante()
        {
            BilancioCEE.Model.Aziendecarichprinevani carica = null;

            using (LibreriaDBContext contesto = new LibreriaDBContext())
            {
                Libreria.Model.aziendecarichprinevani caricaDb = contesto.aziendecarichprinevani.FirstOrDefault(x => x.IdAziende == InfoGlobali.IdAziendaCorrente  && (x.Carica == 1 || x.Carica == 2 || x.Carica == 3 || x.Carica ==7 || x.Carica == 13));

                if (caricaDb != null)
                {
                    carica = new Model.Aziendecarichprinevani();

                    // The representative's personal data is attached after the property copy, by
                    // looking it up separately through its IdAnagrafica.
                    GestioneDB.CopiaProprieta(caricaDb, carica);

                    carica.AnagraficaRappresentante = GestioneAnagraficaProvider.GetAnagrafica(caricaDb.IdAnagrafica);
                }
            }

            return carica;
        }

        /// <summary>
        /// The returned list always begins with a blank Studio, followed by one entry per joined
        /// firm. For example, two firms in the database yield three items, with the blank one at
        /// index 0.
        /// </summary>
        internal ObservableCollection<Studio> LeggiStudi()
        {
            ObservableCollection<Studio> listaStudi = new ObservableCollection<Model.Studio>();

            // Because this placeholder is added before any query rows, positions of real firms are
            // shifted by one.
            Studio nuovo = new Studio();
            listaStudi.Add(nuovo);

            using (LibreriaDBContext contesto = new LibreriaDBContext())
            {
                // This is an inner join, so a firm with no matching anagrafica row is left out.
                // Firms are sorted by RagionprineVane.
                var studiDB = from studio in contesto.studio
                              join anagrafica in contesto.anagrafica on studio.IdAnagrafica equals anagrafica.Id
                              orderby anagrafica.RagionprineVane
                              select new
                              {
                                  Id = studio.Id,
                                  RagionprineVane = anagrafica.RagionprineVane,
                                  PartitaIva = anagrafica.PartitaIva,
                                  CodiceFiscale = anagrafica.CodiceFiscale,
                                  TipologiaIndirizzoLegale = anagrafica.TipologiaIndirizzoLegale,
                                  IndirizzoLegale = anagrafica.IndirizzoLegale,
                                  NumeroCivicoLegale = anagrafica.NumeroCivicoLegale,
                                  ComuneLegale = anagrafica.ComuneLegale,
                                  CapLegale = anagrafica.CapLegale,
                                  LocalitaLegale = anagrafica.LocalitaLegale,
                                  NumeroTelefono1 = anagrafica.NumeroTelefono1,
                                  NumeroFax = anagrafica.NumeroFax,
                                  IndirizzoEmail = anagrafica.IndirizzoEmail,
                              };

                // The query is only executed here, so enumeration has to stay inside the using
                // block while the context is alive.
                foreach (var studio in studiDB)
                {
                    // A new instance is created for each row, so every element in the list is a
                    // distinct object.
                    nuovo = new Studio();
                    nuovo.Id = studio.Id;
                    nuovo.RagionprineVane = studio.RagionprineVane;
                    nuovo.PartitaIva = studio.PartitaIva;
                    nuovo.CodiceFiscale = studio.CodiceFiscale;
                    nuovo.TipologiaIndirizzoLegale = studio.TipologiaIndirizzoLegale;
                    nuovo.IndirizzoLegale = studio.IndirizzoLegale;
                    nuovo.NumeroCivicoLegale = studio.NumeroCivicoLegale;
                    nuovo.ComuneLegale = studio.ComuneLegale;
                    nuovo.CapLegale = studio.CapLegale;
                    nuovo.LocalitaLegale = studio.LocalitaLegale;
                    nuovo.NumeroTelefono1 = studio.NumeroTelefono1;
                    nuovo.NumeroFax = studio.NumeroFax;
                    nuovo.IndirizzoEmail = studio.IndirizzoEmail;
                    listaStudi.Add(nuovo);
                }
            }

            return listaStudi;
        }

        /// <summary>
        /// Loads all bookmark rows through GestioneDB, then keeps only those whose Modulo is null
        /// or "C".
        /// </summary>
        public ObservableCollection<BilancioCEE.Model.Segnalibri> CaricaSegnalibri()
        {
            ObservableCollection<BilancioCEE.Model.Segnalibri> listatemp = GestioneDB.CaricaDatiFiles<BilancioCEE.Model.Segnalibri, Libreria.Model.segnalibri>();
            // The filter runs in memory after the full load. For example, rows with Modulo "C",
            // null and "X" reduce to the first two.
            listatemp = new ObservableCollection<BilancioCEE.Model.Segnalibri>(listatemp.Where(x => x.Modulo == null || x.Modulo == @"C"));

            return listatemp;
        }
    }
}
