/*
 * Imports guest data from an Excel rooming list into the existing ListaRooming entries of the
 * current booking, and separately hands leftover rooms to guests that still lack one.
 * ImportazioneRooming clears each entry, reads one spreadsheet row per entry through FunzioniExcel
 * and fills a new Anagrafica from it. Place and document names are turned into codes by
 * SceltaComune and SceltaDocumento. These two helpers share lists created for each import, so a
 * name matched once, including through the WPFPrenotazioniImportazioni dialog, is not asked about
 * again in that import. AssegnazioneAutomaticaRooming pairs the rooms left in
 * ListaCamereAssegnazione with entries that have a person but no arrival room.
 */
using GestioneAnagrafica.Model;
using GestioneAnagrafica.VVModel;
using Libreria;
using Libreria.GestioneTabelle;
using Prenotazioni.Model;
using System;
using System.Collections.Generic;
using System.ComponentModel;
using System.Data;
using System.Linq;
using System.Printing;
using System.Runtime.CompilerServices;
using System.Runtime.ExceptionServices;
using System.Security.Cryptography;
using System.Windows;
using System.Windows.Controls;
using System.Windows.Input;
using System.Xml.Serialization;

namespace Prenotazioni.VVModel
{
    public partial class PrenotazioniVVM : INotifyPropertyChanged
    {
        #region Metodi
        /// <summary>
        /// Rows are written into existing ListaRooming entries by position and the list is never
        /// grown, so spreadsheet rows beyond ListaRooming.Count are ignored.
        /// </summary>
        internal void ImportazioneRooming()
        {
            // Confirmation is asked only when at least one entry already holds an IdAnagrafica;
            // choosing Cancel returns before anything is touched.
            if (ListaRooming.FirstOrDefault(x => x.IdAnagrafica != null) != null)
            {
                if (MessageBox.Show("La lista esistente verrà svuotata! Confermi l'importazione della rooming list?", InfoGlobali.TitoloMessaggio, MessageBoxButton.OKCancel, MessageBoxImage.Question, MessageBoxResult.Cancel) == MessageBoxResult.Cancel) { return; }
            }
            // Only the first selected path is used; a null result means no file was chosen and the
            // method returns with the list unchanged.
            var lista = Varie.SceltaFile("xls");
            if (lista == null) { return; }
            var filepath = lista[0];

            // Entries are cleared only after a file is chosen; entries with no matching row keep a
            // null Anagrafica after the import.
            foreach (var item in ListaRooming)
            {
                item.Anagrafica = null;
                item.IdAnagrafica = null;
            }

            // These buffers live only for this call, so each import starts with no remembered
            // name-to-code matches.
            List<Tabelle> listadocumentitampone = new List<Tabelle>();
            List<Tabelle> listacomunitampone = new List<Tabelle>();
            // Document types are reloaded here so SceltaDocumento searches the current table.
            ListaTipiDocumento = GestoreTabelle.GetTabelle(73);

            var app = new FunzioniExcel(filepath);

            // Two layouts are supported, chosen by the file name. PRIRILIX files use the second
            // layout.
            if (!filepath.ToUpper().Contains("PRIRILIX"))
            {
                // Data starts on row 13 and spans columns B to P; the returned array is indexed
                // from 1, so righe[1,1] is column B, righe[1,5] column F and righe[1,14] column O.
                int indexriga = 13;
                string rangeinizio = "B" + indexriga;
                string rangefine = "P" + indexriga;
                for (int indexcomponente = 0; indexcomponente < ListaRooming.Count; indexcomponente++)
                {
                    object[,] righe = app.LeggiCelle(rangeinizio, rangefine);
                    // Reading stops at the first row whose surname cell is empty, or once every
                    // entry has been filled.
                    if (righe == null || righe[1, 1] == null || string.IsNullOrEmpty(righe[1, 1].ToString())) { break; } else
                    {
                        var item = ListaRooming[indexcomponente];
                        item.Anagrafica = new Anagrafica();
                        if (righe[1, 1] != null)
                        {
                            item.Anagrafica.Cognome = righe[1, 1].ToString();
                            // Surname is cut to 24 characters and first name to 20. RagionprineVane
                            // is built from the cut values, for example "ROSSI MARIO".
                            if (item.Anagrafica.Cognome.Length > 24) { item.Anagrafica.Cognome = item.Anagrafica.Cognome.Substring(0, 24); }
                            item.Anagrafica.RagionprineVane = item.Anagrafica.Cognome;
                        }
                        if (righe[1, 2] != null)
                        {
                            item.Anagrafica.Nome = righe[1, 2].ToString();
                            if (item.Anagrafica.Nome.Length > 20) { item.Anagrafica.Nome = item.Anagrafica.Nome.Substring(0, 20); }
                            item.Anagrafica.RagionprineVane += " " + item.Anagrafica.Nome;
                        }
                        // For this licence value the stored names become upper case, while
                        // RagionprineVane keeps the case it was built with above.
                        if (InfoGlobali.LicenzaUso == "463")
                        {
                            if (!string.IsNullOrEmpty(item.Anagrafica.Cognome)) { item.Anagrafica.Cognome = item.Anagrafica.Cognome.ToUpper(); }
                            if (!string.IsNullOrEmpty(item.Anagrafica.Nome)) { item.Anagrafica.Nome = item.Anagrafica.Nome.ToUpper(); }
                        }
                        // Only the first character of the sex cell is kept, for example "Male"
                        // becomes "M".
                        if (righe[1, 4] != null) { item.Anagrafica.Sesso = righe[1, 4].ToString().Substring(0, 1); }
                        if (righe[1, 5] != null) { item.Anagrafica.DataNascita = Convert.ToDateTime(righe[1, 5]); }
                        if (righe[1, 6] != null) { item.Anagrafica.LuogoNascita = SceltaComune(listacomunitampone, righe[1, 6].ToString()); }
                        // A citizenship containing "italia" in any case is left null; any other
                        // value is resolved like a place.
                        if (righe[1, 7] != null && !righe[1, 7].ToString().ToLower().Contains("italia")) { item.Anagrafica.Cittadinanza = SceltaComune(listacomunitampone, righe[1, 7].ToString()); }
                        if (righe[1, 8] != null) { item.Anagrafica.ComuneLegale = SceltaComune(listacomunitampone, righe[1, 8].ToString()); }
                        if (righe[1, 9] != null) { item.Anagrafica.DocumentoTipo = SceltaDocumento(listadocumentitampone, righe[1, 9].ToString()); }
                        if (righe[1, 10] != null) { item.Anagrafica.DocumentoNumero = righe[1, 10].ToString(); }
                        if (righe[1, 11] != null) { item.Anagrafica.DocumentoLuogoRilascio = SceltaComune(listacomunitampone, righe[1, 11].ToString()); }
                        if (righe[1, 13] != null) { item.Anagrafica.DocumentoData = Convert.ToDateTime(righe[1, 13]); }
                        // The exemption is reset on every row so no value from a previous import
                        // survives; it is set only for effective groups and only if the code
                        // exists in ListaEsenzioni: C gives GUI, A gives AUT, S gives PGS, and any
                        // other letter leaves it null.
                        item.EsenzioneTassaSoggiorno = null;
                        if (righe[1, 14] != null && ItemCorrente.swGruppoEffettivo == true)
                        {
                            switch (righe[1, 14].ToString())
                            {
                                case "C":
                                    if (ListaEsenzioni.FirstOrDefault(x => x.Codice == "GUI") != null) { item.EsenzioneTassaSoggiorno = "GUI"; }
                                    break;
                                case "A":
                                    if (ListaEsenzioni.FirstOrDefault(x => x.Codice == "AUT") != null) { item.EsenzioneTassaSoggiorno = "AUT"; }
                                    break;
                                case "S":
                                    if (ListaEsenzioni.FirstOrDefault(x => x.Codice == "PGS") != null) { item.EsenzioneTassaSoggiorno = "PGS"; }
                                    break;
                            }
                        }
                        // The row moves on only after a successful read, since an empty row ends
                        // the loop through break.
                        indexriga++;
                        rangeinizio = "B" + indexriga;
                        rangefine = "P" + indexriga;
                    }
                }
                app.Close();
            }
            else
            {
                // Data starts on row 2 and spans columns A to Q; with column A at index 1,
                // righe[1,5] is column E (surname) and righe[1,11] is column K. dataarrivocralt is
                // kept across rows.
                int indexrigacralt = 2;
                string? dataarrivocralt = null;
                string rangeiniziocralt = "A" + indexrigacralt;
                string rangefinecralt = "Q" + indexrigacralt;
                // indexcomponente grows only when a row with a surname is read, so blank rows are
                // skipped without using up an entry.
                for (int indexcomponente = 0; indexcomponente < ListaRooming.Count;)
                {
                    object[,] righe = app.LeggiCelle(rangeiniziocralt, rangefinecralt);
                    if (righe != null && righe[1, 5] != null && !string.IsNullOrEmpty(righe[1, 5].ToString()))
                    {
                        var item = ListaRooming[indexcomponente];
                        item.Anagrafica = new Anagrafica();
                        if (righe[1, 5] != null)
                        {
                            item.Anagrafica.Cognome = righe[1, 5].ToString();
                            item.Anagrafica.RagionprineVane = item.Anagrafica.Cognome;
                        }
                        if (righe[1, 6] != null)
                        {
                            item.Anagrafica.Nome = righe[1, 6].ToString();
                            item.Anagrafica.RagionprineVane += " " + item.Anagrafica.Nome;
                        }
                        // Sex defaults to "M" and changes only when a fiscal code is present.
                        item.Anagrafica.Sesso = "M";
                        if (righe[1, 7] != null)
                        {
                            item.Anagrafica.CodiceFiscale = righe[1, 7].ToString();
                            // In the Italian fiscal code the two digits at zero-based position 9
                            // hold the birth day, with 40 added for women; for example "41" gives
                            // 41 > 40 and so "F".
                            int numerosesso = Convert.ToInt16(item.Anagrafica.CodiceFiscale.Substring(9, 2));
                            if (numerosesso > 40) { item.Anagrafica.Sesso = "F"; }
                        }
                        if (righe[1, 12] != null) { item.Anagrafica.NumeroTelefono1 = righe[1, 12].ToString(); }
                        if (righe[1, 8] != null) { item.Anagrafica.DataNascita = Convert.ToDateTime(righe[1, 8]); }
                        // An existing person matches on the same full name ignoring case and the
                        // same birth date, or else on an equal non-empty fiscal code. When found,
                        // that record replaces the new one, and the birthplace and address below
                        // are written onto it.
                        var anag = ListaAnagrafica.FirstOrDefault(x =>
                        {
                            if ((x.RagionprineVane.ToUpper().ToString() == item.Anagrafica.RagionprineVane.ToUpper())
                            &&
                            (x.DataNascita == item.Anagrafica.DataNascita))
                            {
                                return true;
                            }
                            else { return (string.IsNullOrEmpty(item.Anagrafica.CodiceFiscale)) ? false : x.CodiceFiscale == item.Anagrafica.CodiceFiscale; }
                        });
                        if (anag != null) { item.Anagrafica = anag; }
                        if (righe[1, 9] != null)
                        {
                            string appcom = righe[1, 9].ToString();
                            // A trailing three-character part that starts with a space is removed
                            // before lookup, for example "ROMA RM" becomes "ROMA".
                            if (!string.IsNullOrEmpty(appcom) && appcom.Substring(appcom.Length - 3, 1) == " ") { appcom = appcom.Substring(0, appcom.Length - 3); }
                            if (!string.IsNullOrEmpty(appcom)) { appcom = appcom.Trim(); }
                            item.Anagrafica.LuogoNascita = SceltaComune(listacomunitampone, appcom);

                        }
                        if (righe[1, 13] != null)
                        {
                            // The address cell is split on '-' into street, town and postal code;
                            // for example "VIA ROMA 1 - MILANO MI - 20100" gives street "VIA ROMA
                            // 1", town "MILANO" after the same suffix removal, and code "20100".
                            var appind = righe[1, 13].ToString().Split('-');
                            var indirizzo = FunzioniStringhe.SubString(appind[0].Trim(), 0, 35);
                            var comune = appind[1].Trim();
                            var cap = appind[2].Trim();
                            if (!string.IsNullOrEmpty(comune) && comune.Substring(comune.Length - 3, 1) == " ") { comune = comune.Substring(0, comune.Length - 3); }
                            if (!string.IsNullOrEmpty(comune)) { comune = comune.Trim(); }
                            item.Anagrafica.ComuneLegale = SceltaComune(listacomunitampone, comune);
                            item.Anagrafica.CapLegale = cap;
                            item.Anagrafica.IndirizzoLegale = indirizzo;
                        }
                        // Column K holds a value compared with room resource codes; the last
                        // non-empty value is kept, so later rows with an empty cell reuse it.
                        if (righe[1, 11] != null)
                        {
                            string? appstring = righe[1, 11].ToString();
                            if (!string.IsNullOrEmpty(appstring)) { dataarrivocralt = appstring; }
                        }
                        if (!string.IsNullOrEmpty(dataarrivocralt))
                        {
                            // Only rooms with no start date, or starting on their detail's arrival
                            // date, are searched; the first room whose CodiceRisorsa matches
                            // becomes the arrival room, and both loops stop there.
                            foreach (var itemd in ItemCorrente.ListaDettaglio)
                            {
                                foreach (var camera in itemd.ListaCamere.Where(x => x.DataInizio == null || x.DataInizio == itemd.DataArrivo))
                                {
                                    if (camera.CodiceRisorsa == dataarrivocralt)
                                    {
                                        item.CameraArrivo = camera;
                                        item.CodiceHashDettaglio = itemd.CodiceHash;
                                        // This call runs before IstanzaCameraArrivo is set, with
                                        // CameraArrivo and CodiceHashDettaglio already filled.
                                        ControlloDettaglioRisorsaAssegnataComponente(item, camera);
                                        item.IstanzaCameraArrivo = new Prenotazionicomponentirisorse() { Risorsa = camera };
                                        break;
                                    }
                                }
                                if (item.CameraArrivo != null) { break; }
                            }
                        }
                        indexcomponente++;
                    }
                    indexrigacralt++;
                    rangeiniziocralt = "A" + indexrigacralt;
                    rangefinecralt = "Q" + indexrigacralt;
                }
                app.Close();
            }

        }
        /// <summary>
        /// The code is looked up in this order: the import buffer by description,
        /// ListaTipiDocumento by code, ListaTipiDocumento by description, and finally the dialog.
        /// Matches by description and dialog choices are added to the buffer. An empty input
        /// returns null with no dialog, and a dialog closed without a choice also gives null.
        /// </summary>
        string? SceltaDocumento(List<Tabelle> listadocumentitampone, string documento)
        {
            string? result = null;
            if (!string.IsNullOrEmpty(documento))
            {
                var app = listadocumentitampone.FirstOrDefault(x => x.Descrizione == documento);
                if (app != null) { result = app.Codice; }
                else
                {
                    app = ListaTipiDocumento.FirstOrDefault(x => x.Codice == documento);
                    if (app != null) { result = app.Codice; }
                    else
                    {
                        app = ListaTipiDocumento.FirstOrDefault(x => x.Descrizione == documento);
                        if (app != null)
                        {
                            result = app.Codice;
                            listadocumentitampone.Add(new Tabelle { Codice = app.Codice, Descrizione = documento });
                        }
                    }
                }
                if (string.IsNullOrEmpty(result))
                {
                    var c = new WPFPrenotazioniImportazioni(ListaTipiDocumento, documento);
                    app = c.ShowDialog();
                    if (app != null)
                    {
                        result = app.Codice;
                        listadocumentitampone.Add(new Tabelle { Codice = app.Codice, Descrizione = documento });
                    }
                }
            }
            return result;
        }

        /// <summary>
        /// Works like SceltaDocumento, but the buffer and description searches ignore case,
        /// ListaComuni is searched by exact CodiceCatastale first, and the dialog receives no list.
        /// </summary>
        string? SceltaComune(List<Tabelle> listacomunitampone, string comune)
        {
            string? result = null;
            if (!string.IsNullOrEmpty(comune))
            {
                var app = listacomunitampone.FirstOrDefault(x => x.Descrizione.ToUpper() == comune.ToUpper());
                if (app != null) { result = app.Codice; }
                else
                {
                    var com = ListaComuni.FirstOrDefault(x => x.CodiceCatastale == comune);
                    if (com != null) { result = com.CodiceCatastale; }
                    else
                    {
                        com = ListaComuni.FirstOrDefault(x => x.Descrizione.ToUpper() == comune.ToUpper());
                        if (com != null)
                        {
                            result = com.CodiceCatastale;
                            listacomunitampone.Add(new Tabelle { Codice = com.CodiceCatastale, Descrizione = comune });
                        }
                    }
                }
                if (string.IsNullOrEmpty(result))
                {
                    var c = new WPFPrenotazioniImportazioni(null, comune);
                    app = c.ShowDialog();
                    if (app != null)
                    {
                        result = app.Codice;
                        listacomunitampone.Add(new Tabelle { Codice = app.Codice, Descrizione = comune });
                    }
                }
            }
            return result;
        }

        /// <summary>
        /// Confirmation is asked only while rooms remain; answering No leaves every assignment as
        /// it is.
        /// </summary>
        internal void AssegnazioneAutomaticaRooming()
        {
            if (ListaCamereAssegnazione.Count != 0)
            {
                if (MessageBox.Show("Confermi l'assegnazione delle camere residue?", InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo, MessageBoxImage.Question, MessageBoxResult.No) == MessageBoxResult.No) { return; }
            }
            // The wait cursor covers the loop and is set back to the arrow at the end.
            Mouse.OverrideCursor = Cursors.Wait;
            // Each pass takes the first entry with a person but no arrival-room instance and gives
            // it the first remaining room; the loop ends when ListaCamereAssegnazione is empty or
            // no such entry is left.
            while (ListaCamereAssegnazione.Count != 0)
            {
                ComponenteCorrente = ListaRooming.FirstOrDefault(x => x.IstanzaCameraArrivo == null && x.Anagrafica != null);
                if (ComponenteCorrente != null) { ControlloDettaglioRisorsaAssegnataComponente(ComponenteCorrente, ListaCamereAssegnazione.First()); } else { break; }
            }
            // Afterwards the selection returns to the first rooming entry.
            ComponenteCorrente = ListaRooming[0];
            Mouse.OverrideCursor = Cursors.Arrow;
        }
        #endregion

    }
}
