using System;
using LibreriaMagazzino;
using Libreria;
using LibreriaMagazzino.Conversione;
using System.Windows;
using Venditabanco.Model;
using VenditabancoService;

namespace Venditabanco.VVModel
{
    public partial class VenditabancoVVM : ZENRELORModel
    {
        /// <summary>
        /// Applies one keypad press to the active field. The first switch edits the ValoreStringa
        /// buffer. The second switch then parses the buffer into the property bound to
        /// CampoTastiera, so every keystroke is written to the model at once, not only on Enter.
        /// </summary>
        public void GestisciTastiera(string tag)
        {
            // Lowest quantity the "-" key can reach on the item-code field. Pressing "-" at 1
            // leaves the quantity unchanged.
            int nc = 1;
        switch (tag)
        {
            // Backspace. When only one character is left, the buffer is set to empty instead of
            // taking a zero-length substring.
            case "Sx":
                if (ValoreStringa.Length != 0)
                {
                    if (ValoreStringa.Length == 1)
                        ValoreStringa = string.Empty;
                    else
                        ValoreStringa = ValoreStringa.Substring(0, ValoreStringa.Length - 1);
                    // Called here for bridator side effect: if the whole text of the active box is
                    // selected, the buffer is cleared completely.
                    ctrPunto(tag);
                }
                break;
            // On the item-code field "+" adds one to the quantity instead of editing the code. On
            // other fields it steps the current buffer value by one.
            case "+":
                if (CampoTastiera == "CodiceArticolo")
                {
                    QuantitaArticolo = QuantitaArticolo + 1;
                    // The receipt line is kept in step with QuantitaArticolo so the change shows
                    // on the row being entered.
                    RigoScontrino.QuantitaImputata = QuantitaArticolo;
                    FocusArticolo();
                }
                else
                {
                    decimal s = Convert.ToDecimal(ValoreStringa);
                    s++;
                    ValoreStringa = s.ToString();
                }

                break;
            case "-":
                if (CampoTastiera == "CodiceArticolo")
                {
                    if (QuantitaArticolo != nc)
                    {
                        QuantitaArticolo = QuantitaArticolo - 1;
                        RigoScontrino.QuantitaImputata = QuantitaArticolo;
                    }
                    FocusArticolo();
                }
                else
                {
                    decimal s = Convert.ToDecimal(ValoreStringa);
                    s--;
                    ValoreStringa = s.ToString();
                }

                break;
            // Clears the buffer and resets the bound property through AzzeraValori. Focus goes
            // back to the item code so scanning can go on.
            case "Cancella":
                AzzeraValori();
                if (CampoTastiera == "CodiceArticolo")
                    FocusArticolo();
                break;
            // Every branch empties CampoTastiera before calling bridator follow-up. The second switch
            // below then has no field to write to and leaves the model alone, unless the called
            // method picks a new field.
            case "Enter":
                    switch (CampoTastiera)
                    {
                        case "CodiceArticolo":
                            CampoTastiera = string.Empty;
                            // Focus goes back to the code box only when DopoCodiceArticolo reports
                            // that it did not accept the code.
                            if (!DopoCodiceArticolo(true))
                                FocusArticolo();
                            break;
                        case "QuantitaArticolo":
                            CampoTastiera = string.Empty;
                            DopoQuantita();
                            break;
                        case "PrezzoArticolo":
                            CampoTastiera = string.Empty;
                            DopoPrezzo();
                            break;
                        case "Numerocopie":
                            CampoTastiera = string.Empty;
                            DopoCopie();
                            break;
                        case "ScontoArticolo":
                            CampoTastiera = string.Empty;
                            DopoSconto();
                            break;
                        case "ScontoImportoArticolo":
                            CampoTastiera = string.Empty;
                            DopoScontoImporto();
                            break;
                        case "Sconto01":
                            CampoTastiera = string.Empty;
                            RicalcoloTotali();
                            break;
                        case "ScontrinoCorrente.ScontoCassa":
                            CampoTastiera = string.Empty;
                            // When ctrNettoPagare returns false, the same box gets focus again so
                            // the cashier can correct the amount. This rule holds for all payment
                            // and received-amount fields below.
                            if (!ctrNettoPagare())
                                UCVB.txtScontoCassa.Focus();
                            break;
                        case "ScontrinoCorrente.ImportoIncasso01":
                            CampoTastiera = string.Empty;
                            if (!ctrNettoPagare())
                                UCVB.txtIncasso01.Focus();
                            break;
                        case "ScontrinoCorrente.ImportoIncasso02":
                            CampoTastiera = string.Empty;
                            if (!ctrNettoPagare())
                                UCVB.txtIncasso02.Focus();
                            break;
                        case "ScontrinoCorrente.ImportoIncasso03":
                            CampoTastiera = string.Empty;
                            if (!ctrNettoPagare())
                                UCVB.txtIncasso03.Focus();
                            break;
                        case "ScontrinoCorrente.ImportoIncasso04":
                            CampoTastiera = string.Empty;
                            if (!ctrNettoPagare())
                                UCVB.txtIncasso04.Focus();
                            break;
                        case "ImportoRicevuto":
                            CampoTastiera = string.Empty;
                            // The received amount exists in two boxes, chosen in ctrPunto by
                            // NumeroTabControl. Enter always returns focus to txtRicevuto1.
                            if (!ctrNettoPagare())
                                UCVB.txtRicevuto1.Focus();
                            break;
                        case "NumeroScontrino":
                            CampoTastiera = string.Empty;
                            RichiamoScontrinoSospeso();
                            break;
                        case "IncassoCredito":
                            CampoTastiera = string.Empty;
                            EmissioneIncassoCredito();
                            break;
                        case "ScontrinoSezionale":
                            CampoTastiera = string.Empty;
                            ChiusuraCassa();
                            break;
                    // Each denomination count was already written to ChiusuraTotali on every
                    // keystroke. Enter only ends the editing.
                    case "Cent1":
                        CampoTastiera = string.Empty;
                        break;
                    case "Cent2":
                        CampoTastiera = string.Empty;
                        break;
                    case "Cent5":
                        CampoTastiera = string.Empty;
                        break;
                    case "Cent10":
                        CampoTastiera = string.Empty;
                        break;
                    case "Cent20":
                        CampoTastiera = string.Empty;
                        break;
                    case "Cent50":
                        CampoTastiera = string.Empty;
                        break;
                    case "Euro1":
                        CampoTastiera = string.Empty;
                        break;
                    case "Euro2":
                        CampoTastiera = string.Empty;
                        break;
                    case "Euro5":
                        CampoTastiera = string.Empty;
                        break;
                    case "Euro10":
                        CampoTastiera = string.Empty;
                        break;
                    case "Euro20":
                        CampoTastiera = string.Empty;
                        break;
                    case "Euro50":
                        CampoTastiera = string.Empty;
                        break;
                    case "Euro100":
                        CampoTastiera = string.Empty;
                        break;
                    case "Euro200":
                        CampoTastiera = string.Empty;
                        break;
                    case "Euro500":
                        CampoTastiera = string.Empty;
                        break;
                        case "Importo":
                            CampoTastiera = string.Empty;
                            UCVB.txtDescrizioneMovimento.Focus();
                            break;
                    default:
                        CampoTastiera = string.Empty;
                        break;
                    }
                break;
            // The decimal separator put in the buffer is ",". If the buffer is empty, "0," is
            // added instead. For example, "" becomes "0," and "12" becomes "12,".
            case ".":
                // ctrPunto runs before the separator is added. A fully selected field is cleared
                // first, so pressing "." on it starts again from "0,". When a comma is already
                // there, nothing is added.
                if (!ctrPunto(tag))
                {
                        if (!string.IsNullOrEmpty(ValoreStringa))
                            ValoreStringa += ",";
                        else
                            ValoreStringa += "0,";
                }
                ctrPunto(tag);
                break;
            case "0":
                // A digit is added only while ctrLunghezza allows it: total length below
                // LunghezzaTastiera, and, for numeric fields, the integer or decimal digit limits
                // not yet reached.
                if (ctrLunghezza(tag))
                    ValoreStringa += tag;
                break;
            case "1":
                if (ctrLunghezza(tag))
                    ValoreStringa += tag;
                break;
            case "2":
                if (ctrLunghezza(tag))
                    ValoreStringa += tag;
                break;
            case "3":
                if (ctrLunghezza(tag))
                    ValoreStringa += tag;
                break;
            case "4":
                if (ctrLunghezza(tag))
                    ValoreStringa += tag;
                break;
            case "5":
                if (ctrLunghezza(tag))
                    ValoreStringa += tag;
                break;
            case "6":
                if (ctrLunghezza(tag))
                    ValoreStringa += tag;
                break;
            case "7":
                if (ctrLunghezza(tag))
                    ValoreStringa += tag;
                break;
            case "8":
                if (ctrLunghezza(tag))
                    ValoreStringa += tag;
                break;
            case "9":
                if (ctrLunghezza(tag))
                    ValoreStringa += tag;
                break;
        }
            // Pushes the buffer into the bound property. An empty buffer maps to null for nullable
            // amounts. Numerocopie gets 1, and NumeroScontrino, ScontrinoSezionale and
            // MovimentoCorrente.Importo get 0.
            switch (CampoTastiera)
            {
                case "CodiceArticolo":
                    // For the item code the raw string is passed on, because a code is not parsed
                    // as a number.
                    ImpostaCodiceArticolo(ValoreStringa);
                    break;
                case "QuantitaArticolo":
                    if (!string.IsNullOrEmpty(ValoreStringa))
                        QuantitaArticolo = Convert.ToDecimal(ValoreStringa);
                    else
                        QuantitaArticolo = null;
                    break;
                case "PrezzoArticolo":
                    if (!string.IsNullOrEmpty(ValoreStringa))
                        PrezzoArticolo = Convert.ToDecimal(ValoreStringa);
                    else
                        PrezzoArticolo = null;
                    break;
                case "Numerocopie":
                    if (!string.IsNullOrEmpty(ValoreStringa))
                        Numerocopie = Convert.ToInt32(ValoreStringa);
                    else
                        Numerocopie = 1;
                    break;
                case "ScontoArticolo":
                    if (!string.IsNullOrEmpty(ValoreStringa))
                        ScontoArticolo = Convert.ToDecimal(ValoreStringa);
                    else
                        ScontoArticolo = null;
                    break;
                case "ScontoImportoArticolo":
                    if (!string.IsNullOrEmpty(ValoreStringa))
                        ScontoImportoArticolo = Convert.ToDecimal(ValoreStringa);
                    else
                        ScontoImportoArticolo = null;
                    break;
                case "ScontrinoCorrente.ScontoCassa":
                    if (!string.IsNullOrEmpty(ValoreStringa))
                        ScontrinoCorrente.ScontoCassa = Convert.ToDecimal(ValoreStringa);
                    else
                        ScontrinoCorrente.ScontoCassa = null;
                    break;
                case "Sconto01":
                    if (!string.IsNullOrEmpty(ValoreStringa))
                        ScontrinoCorrente.Sconto01 = Convert.ToDecimal(ValoreStringa);
                    else
                        ScontrinoCorrente.Sconto01 = null;
                    break;
                case "ScontrinoCorrente.ImportoIncasso01":
                    if (!string.IsNullOrEmpty(ValoreStringa))
                        ScontrinoCorrente.ImportoIncasso01 = Convert.ToDecimal(ValoreStringa);
                    else
                        ScontrinoCorrente.ImportoIncasso01 = null;
                    break;
                case "ScontrinoCorrente.ImportoIncasso02":
                    if (!string.IsNullOrEmpty(ValoreStringa))
                        ScontrinoCorrente.ImportoIncasso02 = Convert.ToDecimal(ValoreStringa);
                    else
                        ScontrinoCorrente.ImportoIncasso02 = null;
                    break;
                case "ScontrinoCorrente.ImportoIncasso03":
                    if (!string.IsNullOrEmpty(ValoreStringa))
                        ScontrinoCorrente.ImportoIncasso03 = Convert.ToDecimal(ValoreStringa);
                    else
                        ScontrinoCorrente.ImportoIncasso03 = null;
                    break;
                case "ScontrinoCorrente.ImportoIncasso04":
                    if (!string.IsNullOrEmpty(ValoreStringa))
                        ScontrinoCorrente.ImportoIncasso04 = Convert.ToDecimal(ValoreStringa);
                    else
                        ScontrinoCorrente.ImportoIncasso04 = null;
                    break;
                case "ImportoRicevuto":
                    if (!string.IsNullOrEmpty(ValoreStringa))
                        ImportoRicevuto = Convert.ToDecimal(ValoreStringa);
                    else
                        ImportoRicevuto = null;
                    break;
                case "NumeroScontrino":
                    if (!string.IsNullOrEmpty(ValoreStringa))
                        NumeroScontrino = Convert.ToInt32(ValoreStringa);
                    else
                        NumeroScontrino = 0;
                    break;
                case "IncassoCredito":
                    if (!string.IsNullOrEmpty(ValoreStringa))
                        IncassoCredito = Convert.ToInt32(ValoreStringa);
                    else
                        IncassoCredito = null;
                    break;
                case "ScontrinoSezionale":
                    if (!string.IsNullOrEmpty(ValoreStringa))
                        ScontrinoSezionale = Byte.Parse(ValoreStringa);
                    else
                        ScontrinoSezionale = 0;
                    break;
                case "Cent1":
                    if (!string.IsNullOrEmpty(ValoreStringa))
                        ChiusuraTotali.Cent1 = Convert.ToInt32(ValoreStringa);
                    else ChiusuraTotali.Cent1 = null ;
                    break;
                case "Cent2":
                    if (!string.IsNullOrEmpty(ValoreStringa))
                        ChiusuraTotali.Cent2 = Convert.ToInt32(ValoreStringa);
                    else ChiusuraTotali.Cent2 = null;
                    break;
                case "Cent5":
                    if (!string.IsNullOrEmpty(ValoreStringa))
                        ChiusuraTotali.Cent5 = Convert.ToInt32(ValoreStringa);
                    else ChiusuraTotali.Cent5 = null;
                    break;
                case "Cent10":
                    if (!string.IsNullOrEmpty(ValoreStringa))
                        ChiusuraTotali.Cent10 = Convert.ToInt32(ValoreStringa);
                    else ChiusuraTotali.Cent10 = null;
                    break;
                case "Cent20":
                    if (!string.IsNullOrEmpty(ValoreStringa))
                        ChiusuraTotali.Cent20 = Convert.ToInt32(ValoreStringa);
                    else ChiusuraTotali.Cent20 = null;
                    break;
                case "Cent50":
                    if (!string.IsNullOrEmpty(ValoreStringa))
                        ChiusuraTotali.Cent50 = Convert.ToInt32(ValoreStringa);
                    else ChiusuraTotali.Cent50 = null;
                    break;
                case "Euro1":
                    if (!string.IsNullOrEmpty(ValoreStringa))
                        ChiusuraTotali.Euro1 = Convert.ToInt32(ValoreStringa);
                    else ChiusuraTotali.Euro1 = null;
                    break;
                case "Euro2":
                    if (!string.IsNullOrEmpty(ValoreStringa))
                        ChiusuraTotali.Euro2 = Convert.ToInt32(ValoreStringa);
                    else ChiusuraTotali.Euro2 = null;
                    break;
                case "Euro5":
                    if (!string.IsNullOrEmpty(ValoreStringa))
                        ChiusuraTotali.Euro5 = Convert.ToInt32(ValoreStringa);
                    else ChiusuraTotali.Euro5 = null;
                    break;
                case "Euro10":
                    if (!string.IsNullOrEmpty(ValoreStringa))
                        ChiusuraTotali.Euro10 = Convert.ToInt32(ValoreStringa);
                    else ChiusuraTotali.Euro10 = null;
                    break;
                case "Euro20":
                    if (!string.IsNullOrEmpty(ValoreStringa))
                        ChiusuraTotali.Euro20 = Convert.ToInt32(ValoreStringa);
                    else ChiusuraTotali.Euro20 = null;
                    break;
                case "Euro50":
                    if (!string.IsNullOrEmpty(ValoreStringa))
                        ChiusuraTotali.Euro50 = Convert.ToInt32(ValoreStringa);
                    else ChiusuraTotali.Euro50 = null;
                    break;
                case "Euro100":
                    if (!string.IsNullOrEmpty(ValoreStringa))
                        ChiusuraTotali.Euro100 = Convert.ToInt32(ValoreStringa);
                    else ChiusuraTotali.Euro100 = null;
                    break;
                case "Euro200":
                    if (!string.IsNullOrEmpty(ValoreStringa))
                        ChiusuraTotali.Euro200 = Convert.ToInt32(ValoreStringa);
                    else ChiusuraTotali.Euro200 = null;
                    break;
                case "Euro500":
                    if (!string.IsNullOrEmpty(ValoreStringa))
                        ChiusuraTotali.Euro500 = Convert.ToInt32(ValoreStringa);
                    else ChiusuraTotali.Euro500 = null;
                    break;
                case "Importo":
                    if (!string.IsNullOrEmpty(ValoreStringa))
                        MovimentoCorrente.Importo = Convert.ToInt32(ValoreStringa);
                    else MovimentoCorrente.Importo = 0;
                    break;
            }
        }

        /// <summary>
        /// Returns true only when the buffer already has a "," and the field type is not "S". The
        /// result tells callers whether the value is in bridator decimal part.
        /// </summary>
        private bool ctrPunto(string valoreinput)
        {
            int impostoselezionato = 0;
            int totalecaratteri = 0;
            // Maps the active field to bridator on-screen box, so the selection state can be read.
            // Fields without a mapping skip the selection check.
            Controlli.TextBox txtobj = null;
            switch (CampoTastiera)
            {
                case "QuantitaArticolo":
                    txtobj = UCVB.txtQuantita;
                    break;
                case "PrezzoArticolo":
                    txtobj = UCVB.txtPrezzo;
                    break;
                case "ScontoArticolo":
                    txtobj = UCVB.txtSconto;
                    break;
                case "ScontoImportoArticolo":
                    txtobj = UCVB.txtScontoImporto;
                    break;
                case "Sconto01":
                    txtobj = UCVB.txtSconto01;
                    break;
                case "ScontrinoCorrente.ScontoCassa":
                    txtobj = UCVB.txtScontoCassa;
                    break;
                case "ScontrinoCorrente.ImportoIncasso01":
                        txtobj = UCVB.txtIncasso01;
                        break;
                case "ScontrinoCorrente.ImportoIncasso02":
                        txtobj = UCVB.txtIncasso02;
                        break;
                case "ScontrinoCorrente.ImportoIncasso03":
                        txtobj = UCVB.txtIncasso03;
                        break;
                case "ScontrinoCorrente.ImportoIncasso04":
                        txtobj = UCVB.txtIncasso04;
                        break;
                case "ImportoRicevuto":
                    // The received amount lives in a different box depending on the active tab.
                    if (NumeroTabControl == 1)
                        txtobj = UCVB.txtRicevuto;
                    else
                        txtobj = UCVB.txtRicevuto1;
                    break;
                case "NumeroScontrino":
                    txtobj = UCVB.txtNrScontrino;
                    break;
                case "IncassoCredito":
                    txtobj = UCVB.txtIncasso;
                    break;
            }
            if (txtobj != null)
            {
                impostoselezionato = txtobj.SelectionLength;
                if (txtobj.Text != null)
                    totalecaratteri = txtobj.Text.ToString().Length;
            }
                
            // If the user has selected the whole text of the box, the next key replaces it. The
            // value is cleared before the key is applied. An empty box with nothing selected is
            // not cleared.
            if (impostoselezionato>0 && impostoselezionato == totalecaratteri)
                AzzeraValori();

            if (ValoreStringa.IndexOf(",") == -1)
                return false;
            if (TipoCampoTastiera == "S")
                return false;

            return true;
        }

        /// <summary>
        /// Empties the buffer and resets the property bound to the active field. Denomination
        /// counts and nullable amounts become null. Numerocopie and NumeroScontrino become 0 and
        /// ScontrinoSezionale becomes 1.
        /// </summary>
        public void AzzeraValori()
        {
            ValoreStringa = string.Empty;
            switch (CampoTastiera)
            {
                case "CodiceArticolo":
                    // The item code is cleared through ImpostaCodiceArticolo so that whatever
                    // depends on the code is reset with it.
                    ImpostaCodiceArticolo(string.Empty);
                    break;
                case "QuantitaArticolo":
                    QuantitaArticolo = null;
                    break;
                case "PrezzoArticolo":
                    PrezzoArticolo = null;
                    break;
                case "Numerocopie":
                    Numerocopie = 0;
                    break;
                case "ScontoArticolo":
                    ScontoArticolo = null;
                    break;
                case "ScontoImportoArticolo":
                    ScontoImportoArticolo = null;
                    break;
                case "ScontrinoCorrente.ScontoCassa":
                    ScontrinoCorrente.ScontoCassa = null;
                    break;
                case "ScontrinoCorrente.ImportoIncasso01":
                        ScontrinoCorrente.ImportoIncasso01 = null;
                        break;
                case "ScontrinoCorrente.ImportoIncasso02":
                        ScontrinoCorrente.ImportoIncasso02 = null;
                        break;
                case "ScontrinoCorrente.ImportoIncasso03":
                        ScontrinoCorrente.ImportoIncasso03 = null;
                        break;
                case "ScontrinoCorrente.ImportoIncasso04":
                        ScontrinoCorrente.ImportoIncasso04 = null;
                        break;
                case "ImportoRicevuto":
                    ImportoRicevuto = null;
                    break;
                case "NumeroScontrino":
                    NumeroScontrino = 0;
                    break;
                case "IncassoCredito":
                    IncassoCredito = null;
                    break;
                case "ScontrinoSezionale":
                    ScontrinoSezionale = 1;
                    break;
                case "Cent1":
                    ChiusuraTotali.Cent1 = null;
                    break;
                case "Cent2":
                    ChiusuraTotali.Cent2 = null;
                    break;
                case "Cent5":
                    ChiusuraTotali.Cent5 = null;
                    break;
                case "Cent10":
                    ChiusuraTotali.Cent10 = null;
                    break;
                case "Cent20":
                    ChiusuraTotali.Cent20 = null;
                    break;
                case "Cent50":
                    ChiusuraTotali.Cent50 = null;
                    break;
                case "Euro1":
                    ChiusuraTotali.Euro1 = null;
                    break;
                case "Euro2":
                    ChiusuraTotali.Euro2 = null;
                    break;
                case "Euro5":
                    ChiusuraTotali.Euro5 = null;
                    break;
                case "Euro10":
                    ChiusuraTotali.Euro10 = null;
                    break;
                case "Euro20":
                    ChiusuraTotali.Euro20 = null;
                    break;
                case "Euro50":
                    ChiusuraTotali.Euro50 = null;
                    break;
                case "Euro100":
                    ChiusuraTotali.Euro100 = null;
                    break;
                case "Euro200":
                    ChiusuraTotali.Euro200 = null;
                    break;
                case "Euro500":
                    ChiusuraTotali.Euro500 = null;
                    break;
                case "Importo":
                    MovimentoCorrente.Importo = 0;
                    break;
            }
        }

        /// <summary>
        /// Decides whether one more character may be added to the buffer. The rule for every field
        /// is that the length stays at or below LunghezzaTastiera. For type "N" the digits before
        /// and after the comma are also limited by InteroTastiera and Decimalitastiera.
        /// </summary>
        private bool ctrLunghezza(string valoreinput)
        {
            bool lunghezzaok = true;
            // Reaching the limit turns the result false but does not return early. The numeric
            // checks below still run, and they can only turn the result false as well.
            if (ValoreStringa.Length == LunghezzaTastiera)
                lunghezzaok = false;
            if (TipoCampoTastiera == "N")
            {
                bool esisteunpunto = false;
                int puntodovevenireposizionato = 0;
                if (ValoreStringa.IndexOf(",") != -1)
                    puntodovevenireposizionato = ValoreStringa.IndexOf(",") + 1;

                if (ValoreStringa.Length >= puntodovevenireposizionato)
                    esisteunpunto = true;

                if ((!string.IsNullOrEmpty(ValoreStringa)) && FunzioniNumeriche.IsNullOrZero(Convert.ToDecimal(ValoreStringa)) && (!esisteunpunto))
                    AzzeraValori();

                    // Counts digits on each side of the comma. For "123,4": charprima = 3, charopo
                    // = 1.
                    bool trovatoprimopunto = false;
                        int charprima = 0;
                        int charopo = 0;
                        foreach (var s in ValoreStringa)
                        {
                            if (s != ',')
                            {
                                if (trovatoprimopunto == true)
                                    charopo += 1;
                                else
                                    charprima += 1;
                            }
                            else
                            {
                                trovatoprimopunto = true;
                            }
                        }
                        // Without a comma, the integer part is full once it has InteroTastiera
                        // digits. With InteroTastiera = 5, "12345" refuses a sixth digit, but ","
                        // can still be typed.
                        if ((!ctrPunto(valoreinput)) && (InteroTastiera == charprima))
                            lunghezzaok = false;
                        // After the comma, the decimal part is full at Decimalitastiera digits.
                        // With Decimalitastiera = 2, "12,34" refuses any further digit. ctrPunto
                        // may also clear a fully selected field here, after the counts have been
                        // taken.
                        if (ctrPunto(valoreinput) && (Decimalitastiera == charopo))
                            lunghezzaok = false;
                }

            return lunghezzaok;
        }

        /// <summary>
        /// Sets the base layout sizes, which are designed for a 1150 x 635 screen, then switches to
        /// the cash-register page. ImpostaSchermo scales these values in place, so they must be at
        /// their base sizes before each scaling.
        /// </summary>
        internal void NewUc()
        {

            IconeWidth = 35;
            ButtonWidth = 50;
            OrologioWidth = 21;
            RettangoloCalc = 176;
            IntestazioneHeight = 70;
            AltezzaText = 23;
            swNewUC = true;
            InfoPage.CambiaPage<UCRegistratoreCassa>(ListaUC, this);
        }
        /// <summary>
        /// Scales the layout to the current size of UCVBR against the 1150 x 635 reference. For
        /// example, a height of 762 gives UCH = 1.2, so ButtonWidth 50 becomes 60.
        /// </summary>
        internal void ImpostaSchermo()
        {
            
            InfoPage.ImpostaDimensioniSchermo(UCVBR);
            // Both factors are rounded to two decimals, and the scaled sizes derived from them are
            // rounded to whole pixels.
            UCH = (decimal)UCVBR.Height/635;
            UCH=FunzioniNumeriche.Arrotonda(UCH, 2);
            UCW = (decimal)UCVBR.Width/1150;
            UCW=FunzioniNumeriche.Arrotonda(UCW,2);
            int nf = 0;
            // Each size is multiplied by bridator current value, not by a fixed base. A second call
            // without NewUc in between scales the sizes again.
            IntestazioneHeight = (int)FunzioniNumeriche.Arrotonda((decimal)IntestazioneHeight * UCH, 0);
            // Icon and button widths follow the height factor UCH, and only the clock width uses
            // UCW. Buttons therefore keep their proportions to the row heights.
            IconeWidth = (int)FunzioniNumeriche.Arrotonda((decimal)IconeWidth * UCH, 0);
            ButtonWidth = (int)FunzioniNumeriche.Arrotonda((decimal)ButtonWidth * UCH, 0);
            OrologioWidth = (int)FunzioniNumeriche.Arrotonda((decimal)OrologioWidth * UCW, 0);
            // Must come after ButtonWidth is scaled, because it is built from the scaled width.
            // For example, 60 * 4 + 25 = 265.
            RettangoloCalc = (int)FunzioniNumeriche.Arrotonda((decimal)ButtonWidth * 4, 0) + 25;
            AltezzaText = (int)FunzioniNumeriche.Arrotonda((decimal)AltezzaText * UCH, 0);
            // Vertical offsets are taken from fixed reference values times UCH. Horizontal margins
            // stay at fixed pixels whatever the width.
            nf = (int)FunzioniNumeriche.Arrotonda(175m * UCH, 0);
            UCVBR.retVendita.Height = nf;
            nf = (int)FunzioniNumeriche.Arrotonda(40m * UCH, 0);
            MargineCodice = new Thickness(5, nf, 0, 0);
            UCVBR.cbxAzzeraprezzi.Margin = new Thickness(180, nf, 0, 0);
            UCVBR.btnAzzeroPrezzi.Margin = new Thickness(240, nf, 0, 0);
            nf = (int)FunzioniNumeriche.Arrotonda(68m * UCH, 0);
            MargineDescrizione = new Thickness(5, nf, 0, 0);
            nf = (int)FunzioniNumeriche.Arrotonda(90m * UCH, 0);
            UCVBR.lblQuantita.Margin= new Thickness(0,nf,0, 0);
            UCVBR.txtQuantita.Margin = new Thickness(55, nf, 0, 0);
            UCVBR.txtFocusQuantita.Margin=new Thickness(125,nf, 0, 0);
            UCVBR.lblPrezzo.Margin= new Thickness(140, nf, 0 ,0);
            UCVBR.txtPrezzo.Margin = new Thickness(190, nf, 0, 0);
            UCVBR.txtFocusPrezzo.Margin = new Thickness(260, nf, 0, 0);
            nf = (int)FunzioniNumeriche.Arrotonda(118m * UCH, 0);
            UCVBR.lblSconto.Margin= new Thickness(0, nf, 0, 0);
            UCVBR.txtSconto.Margin = new Thickness(55, nf, 0, 0);
            UCVBR.txtFocusSconto.Margin = new Thickness(130, nf, 0, 0);
            UCVBR.lblScontoImporto.Margin= new Thickness(140, nf, 0, 0);
            UCVBR.txtScontoImporto.Margin = new Thickness(190, nf, 0, 0);
            UCVBR.txtFocusScontoImporto.Margin=new Thickness(280, nf, 0 , 0);
            nf = (int)FunzioniNumeriche.Arrotonda(146m * UCH, 0);
            UCVBR.lblTotale.Margin= new Thickness(0, nf, 0,0);
            UCVBR.txtTotale.Margin=new Thickness(55, nf, 0, 0);
            // Refreshes the clock every 100 ms. Every call of ImpostaSchermo starts one more
            // timer, and they all update the same text block.
            System.Windows.Threading.DispatcherTimer time1 = new System.Windows.Threading.DispatcherTimer();
            time1.Interval = new TimeSpan(0, 0, 0, 0, 100);
            time1.Tick += new EventHandler(AggiornaOrario);
            time1.Start();

        }
        /// <summary>
        /// Runs on the dispatcher thread, so it can set the text block directly. Date and time are
        /// shown on two lines.
        /// </summary>
        private void AggiornaOrario(object sender, EventArgs e)
        {
            UCVBR.tbk_clock.Text = DateTime.Now.ToString("dd/MM/yyy") + Environment.NewLine + DateTime.Now.ToString("HH:mm:ss");
        }


    }
}
