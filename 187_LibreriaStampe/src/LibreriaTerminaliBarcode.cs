/*
 * Reads the barcodes and quantities that a barcode terminal leaves in a text file, then deletes
 * that file. Both methods find the file the same way. They take the workstation row from table ABC
 * whose terminal name matches the current user's Id, then the terminal row from table TBC with the
 * same Codice. LetturaBarcode parses each non-empty line either by splitting it on a separator
 * character or by fixed 1-based columns. EliminaBarcode deletes the file without reading it, so
 * any readings still in it are lost.
 */
using System;
using System.Collections.ObjectModel;
using System.IO;
using System.Linq;
using GestioneAnagrafica;
using GestioneAnagrafica.Model;
using Libreria;
using LibreriaModelStampe.Model;

namespace LibreriaStampe;

public static class LibreriaTerminaliBarcode
{
    /// <summary>
    /// Returns an empty collection when no workstation, terminal or file matches. The file is
    /// deleted only after every line has been read, so a conversion exception stops the loop and
    /// leaves the file on disk.
    /// </summary>
    public static ObservableCollection<CodiciBarre> LetturaBarcode()
    {
        var listacodici = new ObservableCollection<CodiciBarre>();
        //carica la tabella dei parametri
        var terminali =
            TabellaParametri.LetturaTabella<Terminale>("TBC", new Terminale());
        var postazioni =
            TabellaParametri.LetturaTabella<Postazioni>("ABC", new Postazioni());
        var utente = GestioneAnagrafica.Varie.GetAccessiCorrente();
        // The workstation is matched by comparing bridator terminal name with the current user's Id,
        // ignoring case.
        var postazione = postazioni.FirstOrDefault(x => x.NomeTerminale != null && x.NomeTerminale.ToUpper() == utente.Id.ToUpper());
        if (postazione != null && !string.IsNullOrEmpty(postazione.NomeTerminale))
        {
            //Prende la postazione di stampa a video per trovare il file di testo barcode
            var terminale  = terminali.FirstOrDefault(x => x.Codice == postazione.Codice);
            // A terminal whose barcode position or length is zero counts as not configured, and
            // its file is neither read nor deleted.
            if (terminale != null && terminale.PosizioneBarcode != 0 && terminale.LunghezzaBarcode != 0)
            {
                //Se il file esiste, legge i codici barre e quantità e poi cancella il file
                if (File.Exists(terminale.PercorsoFile))
                {
                    using (var objReader = File.OpenText(terminale.PercorsoFile))
                    {
                        string strNewLine;
                        while ((strNewLine = objReader.ReadLine()) != null)
                        {
                            if (!string.IsNullOrEmpty(strNewLine))
                            {
                                if (!string.IsNullOrEmpty(terminale.ValoreSeparazione))
                                {
                                    // Convert.ToChar needs ValoreSeparazione to be exactly one
                                    // character. Field 0 is the barcode and field 1 the quantity,
                                    // so each line must contain the separator at least once.
                                    var righe = strNewLine.Split(Convert.ToChar(terminale.ValoreSeparazione));
                                    var aggiungi = new CodiciBarre();
                                    aggiungi.CodiceBarre = righe[0];
                                    // For example, 123456789012 becomes 0123456789012, which is 13
                                    // characters.
                                    if (righe[0].Length == 12) aggiungi.CodiceBarre = "0" + righe[0]; //per gestione codici a 12 numeri
                                    aggiungi.Quantita = Convert.ToDecimal(righe[1]);
                                    listacodici.Add(aggiungi);
                                }
                                else
                                {
                                    // Fixed-width mode: PosizioneBarcode is 1-based, and lines
                                    // shorter than it are skipped entirely.
                                    if (strNewLine.Length >= terminale.PosizioneBarcode)
                                    {
                                        var aggiungi = new CodiciBarre();
                                        // If the line cannot hold the full length, the barcode
                                        // runs to the end of the line. For example, position 3 and
                                        // length 13 on a 10-character line take characters 3 to
                                        // 10.
                                        if (strNewLine.Length >= terminale.PosizioneBarcode - 1 + terminale.LunghezzaBarcode) 
                                            aggiungi.CodiceBarre = strNewLine.Substring(terminale.PosizioneBarcode - 1, terminale.LunghezzaBarcode);
                                        else
                                            aggiungi.CodiceBarre = strNewLine.Substring(terminale.PosizioneBarcode - 1);
                                        var larghezzaquantita = 0;
                                        // The quantity is optional and is read only when both its
                                        // position and its length are nonzero.
                                        if (terminale.PosizioneQuantita != 0 && terminale.LunghezzaQuantita != 0)
                                        {
                                            larghezzaquantita = terminale.LunghezzaQuantita.Value;
                                            var posizionefinale = terminale.PosizioneQuantita.Value +
                                                                  terminale.LunghezzaQuantita.Value - 1;
                                            // Narrows the quantity width when the line ends early.
                                            // For example, position 15 and length 5 end at 19; on
                                            // a 17-character line the width becomes 5 - (19 - 17)
                                            // = 3, which covers characters 15 to 17.
                                            if (strNewLine.Length < posizionefinale)
                                                larghezzaquantita = terminale.LunghezzaQuantita.Value -
                                                                    (posizionefinale - strNewLine.Length);
                                            // When the line ends before the quantity starts,
                                            // Quantita keeps bridator default value.
                                            if (strNewLine.Length >= terminale.PosizioneQuantita)
                                                aggiungi.Quantita = Convert.ToDecimal(strNewLine.Substring(
                                                  terminale.PosizioneQuantita.Value - 1,
                                                  larghezzaquantita));
                                        }

                                        listacodici.Add(aggiungi);
                                    }
                                }
                            }
                        }

                        objReader.Close();
                    }

                    // Runs after the using block has released the reader, because deleting a file
                    // that is still open for reading would fail.
                    File.Delete(terminale.PercorsoFile);
                }
            }
        }

        return listacodici;
    }

    /// <summary>
    /// Deletes the terminal's file without parsing it. It returns quietly when the workstation,
    /// terminal or file is not found.
    /// </summary>
    public static void EliminaBarcode()
    {
        //carica la tabella dei parametri
        var terminali =
            TabellaParametri.LetturaTabella<Terminale>("TBC", new Terminale());
        var postazioni =
            TabellaParametri.LetturaTabella<Postazioni>("ABC", new Postazioni());
        var utente = GestioneAnagrafica.Varie.GetAccessiCorrente();
        var postazione = postazioni.FirstOrDefault(x => x.NomeTerminale != null && x.NomeTerminale.ToUpper() == utente.Id.ToUpper());
        if (postazione != null && !string.IsNullOrEmpty(postazione.NomeTerminale))
        {
            //Prende la postazione di stampa a video per trovare il file di testo barcode
            var terminale  = terminali.FirstOrDefault(x => x.Codice == postazione.Codice);
            if (terminale != null && terminale.PosizioneBarcode != 0 && terminale.LunghezzaBarcode != 0)
            {
                //Se il file esiste, elimina il file di testo
                if (File.Exists(terminale.PercorsoFile)) File.Delete(terminale.PercorsoFile);
            }
        }
    }
}
