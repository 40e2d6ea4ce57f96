/*
 * Turns detail rows and annotations into printable text for a report. One method decides whether a
 * row has any data worth printing. Overloads of formattavalore render numbers, flags and dates as
 * fixed text, with empty output for missing values. The last method word-wraps annotation text
 * into lines of at most 55 characters.
 */
using DichiarazioniAnnuali.Model;
using DichiarazioniAnnuali.Report;
using GestioneAnagrafica.Pages;
using Libreria;
using LibreriaPDF;
using MessageBox = Controlli.MessageBox;
using System;
using System.Collections.Generic;
using System.Collections.ObjectModel;
using System.Windows;

namespace DichiarazioniAnnuali.VVModel
{
    public partial class DichiarazioniAnnualiVVM : ZENRELORModel
    {
        /// <summary>
        /// Row 1 is always printed. Any other row is printed only if the four summed amounts come
        /// to more than zero, any listed amount is non-zero, or the qualification is set.
        /// </summary>
        bool dastampare(Lddettaglio770 rigo)
        {
            var dett = (rigo.RedditiDetrazioni).ToDecimal() + (rigo.DatiPrevidCollaboratoriCompensi).ToDecimal() + (rigo.RedditiNoDetrazioni).ToDecimal() + (rigo.DatiPrevidenzialiImponibilePrevidenziale).ToDecimal();

            if (rigo.Rigo == 1 || dett > 0 || !rigo.TFRSommeAnno.IsNullOrZero() || !rigo.TFRAccontiAnno.IsNullOrZero() || !rigo.TFRDetrazioniAnno.IsNullOrZero()
                || !rigo.TFRRitenuteAnno.IsNullOrZero() || !rigo.TFRRitenuteSospeseAnno.IsNullOrZero()
                || !rigo.TFRRitenuteAnniPrecedenti.IsNullOrZero() || !rigo.TFRRitenuteAnniPrecedentiSospese.IsNullOrZero() || !rigo.TFRQuoteSpettanti2122.IsNullOrZero()
                || !rigo.TFRAccantonamentoAl2000.IsNullOrZero() || !rigo.TFRAccantonamentoDal2001.IsNullOrZero()
                || !rigo.TFRVersatoAlFondoAl2000.IsNullOrZero() || !rigo.TFRVersatoAlFondoDal2001.IsNullOrZero() || !rigo.TFRVersatoAlFondoDal2007.IsNullOrZero()
                || !rigo.DatiPrevidenzialiImponibilePrevidenziale.IsNullOrZero() || !rigo.DatiPrevidCollaboratoriCompensi.IsNullOrZero() || !String.IsNullOrEmpty(rigo.INAILQualifica))
                return true;
            return false;
        }

        /// <summary>
        /// Null or zero gives an empty string. Other values are right-aligned to the given width
        /// and are not truncated if they are longer.
        /// </summary>
        string formattavalore(object campo, int caratteri)
        {
            if (campo.IsNullOrZero())
                return String.Empty;
            else
                return campo.ToString().PadLeft(caratteri);
        }

        string formattavalore(bool? campo)
        {
            // Only true gives "X", so false and null both print blank.
            if (campo == true)
                return "X";
            return String.Empty;
        }
        string formattavalore(DateTime? campo)
        {
            // Day, month and year are separated by spaces, for example "05 03 2021".
            if (campo == null)
                return String.Empty;
            else
                return ((DateTime)campo).ToString("dd MM yyyy");
        }
        List<string> PreparaNoteCUD(ObservableCollection<Annotazioni770> note)
        {
            List<string> documentoannotazioni = new();

            foreach (var r in note)
            {
                // This writes back to the source annotation, so a null description becomes empty
                // in the caller's collection too.
                if (r.Descrizione == null)
                    r.Descrizione = string.Empty;
                string descrizione = r.Codice + " " + r.Descrizione.Replace(Environment.NewLine, " ");
                if (descrizione.Length <= 55)
                {
                    documentoannotazioni.Add(descrizione);
                }
                else
                {
                    // Each pass cuts at the last space within the first 55 characters. The cut is
                    // forced at 55 characters when that space sits at index 0–2, which covers the
                    // three-space prefix added to continuation lines and stops the loop from never
                    // advancing.
                    while (descrizione.Length > 55)
                    {
                        string descrrig = descrizione[0..55];
                        int ritorno = descrrig.LastIndexOf(' ');
                        if (ritorno < 3)
                            ritorno = 54;
                        documentoannotazioni.Add(descrrig[0..(ritorno + 1)]);
                        // For example, 70 characters with a space at index 40 give a first line of
                        // 41 characters. The remaining 29 characters get three leading spaces,
                        // making a 32-character final line.
                        descrizione = "   " + descrizione[(ritorno + 1)..];
                    }
                    documentoannotazioni.Add(descrizione);
                }
            }
            return documentoannotazioni;

        }
    }
}
