/*
 * Checks whether the electronic invoice loaded in VVMFE belongs to the company currently open in
 * the primanota, and classifies it as a sale or a purchase. The method branches on FormatoXml
 * ("ORD" or "SEM") and then on VersioneXml to pick the matching parsed import object. It compares
 * the seller's and buyer's tax identifiers with AziendaCorrente.PartitaIva and
 * AziendaCorrente.CodiceFiscale. The outcome is written into TipoCausaleFE and
 * DescrizionePartitaFE, which the method clears first, so both hold this invoice's classification
 * only after a call. A false return, with a blocking stop message, happens only when an import
 * object and a company are present but neither party matches.
 */
using System.Windows;
using Libreria;

namespace Primanota.VVModel
{
    public partial class PrimanotaVVM : ZENRELORModel
    {
        // -----------------------------------    
        // F U N Z I O N I   E S T E R N E 
        // -----------------------------------

        /// <summary>
        /// Controlla attribuibilità della fattura all'azienda propietaria della primanota 
        /// </summary>
        private bool ControlloFE()
        {
            // Starts as true and becomes false only when a check actually runs and finds no match.
            // Unknown formats, unknown versions, a null import object or a null AziendaCorrente
            // all leave it true and return without any classification.
            bool Ritorno = true; //default ok
            // Both output fields are cleared before any branch runs. Otherwise a value left by a
            // previous invoice would survive a non-matching one, and the IsNullOrEmpty test
            // further down would wrongly pass.
            TipoCausaleFE = string.Empty;
            DescrizionePartitaFE = string.Empty;
            // "ORD" and "SEM" trees read different header shapes. ORD keeps the identifiers under
            // DatiAnagrafici, while SEM puts the seller's IdFiscaleIVA directly on
            // CedentePrestatore and the buyer's under IdentificativiFiscali. A FormatoXml that
            // matches neither falls to default and is accepted unchecked.
            switch (VVMFE.FormatoXml)
            {
                case "ORD":
                    // Each version is parsed into bridator own import object (Fe12Import, Fe121Import,
                    // Fe122Import, Fe123Import), so only the object that matches VersioneXml is
                    // read; an unlisted version skips the check entirely.
                    switch (VVMFE.VersioneXml)
                    {
                        // The four ORD version branches are identical except for the import object
                        // they read. A change to the matching rules has to be repeated in every
                        // branch, SEM ones included, to keep the behaviour consistent.
                        case "v1.2":
                            // A version string whose import object was not filled leaves the
                            // method returning true with empty TipoCausaleFE and
                            // DescrizionePartitaFE.
                            if (VVMFE.Fe12Import != null)
                            {
                                // Without a current company there is nothing to compare against,
                                // so the invoice is accepted rather than rejected.
                                if (AziendaCorrente != null)
                                {
                                    //Controllo se il docuemnto è di vendita (Causale 01 - VE)
                                    if (VVMFE.Fe12Import.FatturaElettronicaHeader.CedentePrestatore.DatiAnagrafici.IdFiscaleIVA != null)
                                    {
                                        // Only the invoice side is trimmed. The company's values
                                        // are compared as stored, with exact, case-sensitive
                                        // string equality. Example: IdCodice " 12345678901 " trims
                                        // to "12345678901" and matches a PartitaIva of
                                        // "12345678901". Either the VAT number or the fiscal code
                                        // of the company may match the seller's IdCodice.
                                        if (AziendaCorrente.PartitaIva == VVMFE.Fe12Import.FatturaElettronicaHeader.CedentePrestatore.DatiAnagrafici.IdFiscaleIVA.IdCodice.Trim() || AziendaCorrente.CodiceFiscale == VVMFE.Fe12Import.FatturaElettronicaHeader.CedentePrestatore.DatiAnagrafici.IdFiscaleIVA.IdCodice.Trim())
                                        {
                                            // A sale means the counterparty in the ledger entry is
                                            // a customer, hence the paired "Cliente" description.
                                            TipoCausaleFE = "Vendita";
                                            DescrizionePartitaFE = "Cliente";
                                        }
                                    }
                                    //Controllo se il docuemnto è di acquisto (Causale 02 - VE)
                                    if ((VVMFE.Fe12Import.FatturaElettronicaHeader.CessionarioCommittente.DatiAnagrafici.IdFiscaleIVA != null && (AziendaCorrente.PartitaIva == VVMFE.Fe12Import.FatturaElettronicaHeader.CessionarioCommittente.DatiAnagrafici.IdFiscaleIVA.IdCodice.Trim() || AziendaCorrente.CodiceFiscale == VVMFE.Fe12Import.FatturaElettronicaHeader.CessionarioCommittente.DatiAnagrafici.IdFiscaleIVA.IdCodice.Trim())) || (!string.IsNullOrEmpty(VVMFE.Fe12Import.FatturaElettronicaHeader.CessionarioCommittente.DatiAnagrafici.CodiceFiscale) && VVMFE.Fe12Import.FatturaElettronicaHeader.CessionarioCommittente.DatiAnagrafici.CodiceFiscale == AziendaCorrente.CodiceFiscale))
                                    {
                                        // The buyer test runs after the seller test and overwrites
                                        // bridator result, so an invoice where the company is both
                                        // seller and buyer ends up classified as a purchase.
                                        // Unlike the seller test, the buyer also matches through
                                        // bridator own CodiceFiscale field, which is compared only when
                                        // it is not empty; this keeps an empty buyer code from
                                        // matching an empty company code.
                                        TipoCausaleFE = "Acquisti";
                                        // The purchase pairing names the counterparty as supplier.
                                        // Any earlier "Vendita"/"Cliente" pair set by the seller
                                        // test is replaced here.
                                        DescrizionePartitaFE = "Fornitore";
                                    }
                                    // An empty TipoCausaleFE at this point means neither the
                                    // seller nor the buyer identifiers matched the company. This
                                    // works because the field was cleared at the start of the
                                    // method.
                                    if (string.IsNullOrEmpty(TipoCausaleFE))
                                    {
                                        // MessageBox.Show is modal, so execution waits here until
                                        // the user presses OK. The title comes from the shared
                                        // Libreria.InfoGlobali.TitoloMessaggio.
                                        MessageBox.Show("Documento non compatibile con azienda", Libreria.InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Stop);
                                        // This is the only kind of place where the result turns
                                        // false. The same assignment repeats in each version
                                        // branch.
                                        Ritorno = false;
                                    }
                                }
                            }
                            // Ends the inner version case. C# does not allow falling through to
                            // the next version label.
                            break;
                        // Same rules as v1.2, applied to the object parsed for version 1.2.1.
                        case "v1.2.1":
                            if (VVMFE.Fe121Import != null)
                            {
                                if (AziendaCorrente != null)
                                {
                                    //Controllo se il docuemnto è di vendita (Causale 01 - VE)
                                    if (VVMFE.Fe121Import.FatturaElettronicaHeader.CedentePrestatore.DatiAnagrafici.IdFiscaleIVA != null)
                                    {
                                        // Seller match for v1.2.1. The trimmed IdCodice is
                                        // compared against both the company VAT number and fiscal
                                        // code.
                                        if (AziendaCorrente.PartitaIva == VVMFE.Fe121Import.FatturaElettronicaHeader.CedentePrestatore.DatiAnagrafici.IdFiscaleIVA.IdCodice.Trim() || AziendaCorrente.CodiceFiscale == VVMFE.Fe121Import.FatturaElettronicaHeader.CedentePrestatore.DatiAnagrafici.IdFiscaleIVA.IdCodice.Trim())
                                        {
                                            TipoCausaleFE = "Vendita";
                                            DescrizionePartitaFE = "Cliente";
                                        }
                                    }
                                    //Controllo se il docuemnto è di acquisto (Causale 02 - VE)
                                    if ((VVMFE.Fe121Import.FatturaElettronicaHeader.CessionarioCommittente.DatiAnagrafici.IdFiscaleIVA != null && (AziendaCorrente.PartitaIva == VVMFE.Fe121Import.FatturaElettronicaHeader.CessionarioCommittente.DatiAnagrafici.IdFiscaleIVA.IdCodice.Trim() || AziendaCorrente.CodiceFiscale == VVMFE.Fe121Import.FatturaElettronicaHeader.CessionarioCommittente.DatiAnagrafici.IdFiscaleIVA.IdCodice.Trim())) || (!string.IsNullOrEmpty(VVMFE.Fe121Import.FatturaElettronicaHeader.CessionarioCommittente.DatiAnagrafici.CodiceFiscale) && VVMFE.Fe121Import.FatturaElettronicaHeader.CessionarioCommittente.DatiAnagrafici.CodiceFiscale == AziendaCorrente.CodiceFiscale))
                                    {
                                        // Buyer match for v1.2.1 replaces a seller match, so a
                                        // company appearing on both sides is treated as buying.
                                        TipoCausaleFE = "Acquisti";
                                        DescrizionePartitaFE = "Fornitore";
                                    }
                                    // Neither party matched for v1.2.1. The user is warned and
                                    // false is returned.
                                    if (string.IsNullOrEmpty(TipoCausaleFE))
                                    {
                                        MessageBox.Show("Documento non compatibile con azienda", Libreria.InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Stop);
                                        Ritorno = false;
                                    }
                                }
                            }
                            break;
                        // Same rules again, reading Fe122Import.
                        case "v1.2.2":
                            if (VVMFE.Fe122Import != null)
                            {
                                if (AziendaCorrente != null)
                                {
                                    //Controllo se il docuemnto è di vendita (Causale 01 - VE)
                                    if (VVMFE.Fe122Import.FatturaElettronicaHeader.CedentePrestatore.DatiAnagrafici.IdFiscaleIVA != null)
                                    {
                                        // Seller match for v1.2.2. Trimming applies only to the
                                        // value taken from the invoice.
                                        if (AziendaCorrente.PartitaIva == VVMFE.Fe122Import.FatturaElettronicaHeader.CedentePrestatore.DatiAnagrafici.IdFiscaleIVA.IdCodice.Trim() || AziendaCorrente.CodiceFiscale == VVMFE.Fe122Import.FatturaElettronicaHeader.CedentePrestatore.DatiAnagrafici.IdFiscaleIVA.IdCodice.Trim())
                                        {
                                            TipoCausaleFE = "Vendita";
                                            DescrizionePartitaFE = "Cliente";
                                        }
                                    }
                                    //Controllo se il docuemnto è di acquisto (Causale 02 - VE)
                                    if ((VVMFE.Fe122Import.FatturaElettronicaHeader.CessionarioCommittente.DatiAnagrafici.IdFiscaleIVA != null && (AziendaCorrente.PartitaIva == VVMFE.Fe122Import.FatturaElettronicaHeader.CessionarioCommittente.DatiAnagrafici.IdFiscaleIVA.IdCodice.Trim() || AziendaCorrente.CodiceFiscale == VVMFE.Fe122Import.FatturaElettronicaHeader.CessionarioCommittente.DatiAnagrafici.IdFiscaleIVA.IdCodice.Trim())) || (!string.IsNullOrEmpty(VVMFE.Fe122Import.FatturaElettronicaHeader.CessionarioCommittente.DatiAnagrafici.CodiceFiscale) && VVMFE.Fe122Import.FatturaElettronicaHeader.CessionarioCommittente.DatiAnagrafici.CodiceFiscale == AziendaCorrente.CodiceFiscale))
                                    {
                                        // Buyer match for v1.2.2. The buyer's CodiceFiscale
                                        // alternative is compared untrimmed and only when it is
                                        // not empty.
                                        TipoCausaleFE = "Acquisti";
                                        DescrizionePartitaFE = "Fornitore";
                                    }
                                    // Rejection for v1.2.2 when no classification was assigned
                                    // above.
                                    if (string.IsNullOrEmpty(TipoCausaleFE))
                                    {
                                        MessageBox.Show("Documento non compatibile con azienda", Libreria.InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Stop);
                                        Ritorno = false;
                                    }
                                }
                            }
                            break;
                        // Last ORD version handled. Any other ORD version string skips the check
                        // and returns true.
                        case "v1.2.3":
                            // A null Fe123Import means nothing is checked for this version.
                            if (VVMFE.Fe123Import != null)
                            {
                                if (AziendaCorrente != null)
                                {
                                    //Controllo se il docuemnto è di vendita (Causale 01 - VE)
                                    if (VVMFE.Fe123Import.FatturaElettronicaHeader.CedentePrestatore.DatiAnagrafici.IdFiscaleIVA != null)
                                    {
                                        // Seller match for v1.2.3, identical in rule to the
                                        // earlier versions.
                                        if (AziendaCorrente.PartitaIva == VVMFE.Fe123Import.FatturaElettronicaHeader.CedentePrestatore.DatiAnagrafici.IdFiscaleIVA.IdCodice.Trim() || AziendaCorrente.CodiceFiscale == VVMFE.Fe123Import.FatturaElettronicaHeader.CedentePrestatore.DatiAnagrafici.IdFiscaleIVA.IdCodice.Trim())
                                        {
                                            TipoCausaleFE = "Vendita";
                                            DescrizionePartitaFE = "Cliente";
                                        }
                                    }
                                    //Controllo se il docuemnto è di acquisto (Causale 02 - VE)
                                    if ((VVMFE.Fe123Import.FatturaElettronicaHeader.CessionarioCommittente.DatiAnagrafici.IdFiscaleIVA != null && (AziendaCorrente.PartitaIva == VVMFE.Fe123Import.FatturaElettronicaHeader.CessionarioCommittente.DatiAnagrafici.IdFiscaleIVA.IdCodice.Trim() || AziendaCorrente.CodiceFiscale == VVMFE.Fe123Import.FatturaElettronicaHeader.CessionarioCommittente.DatiAnagrafici.IdFiscaleIVA.IdCodice.Trim())) || (!string.IsNullOrEmpty(VVMFE.Fe123Import.FatturaElettronicaHeader.CessionarioCommittente.DatiAnagrafici.CodiceFiscale) && VVMFE.Fe123Import.FatturaElettronicaHeader.CessionarioCommittente.DatiAnagrafici.CodiceFiscale == AziendaCorrente.CodiceFiscale))
                                    {
                                        // Buyer match for v1.2.3 takes precedence over the seller
                                        // result.
                                        TipoCausaleFE = "Acquisti";
                                        DescrizionePartitaFE = "Fornitore";
                                    }
                                    // Rejection for v1.2.3 when the invoice names the company on
                                    // neither side.
                                    if (string.IsNullOrEmpty(TipoCausaleFE))
                                    {
                                        MessageBox.Show("Documento non compatibile con azienda", Libreria.InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Stop);
                                        Ritorno = false;
                                    }
                                }
                            }
                            break;
                    }
                    // Leaves the outer "ORD" case after the inner switch completes.
                    break;
                // The SEM branch applies the same seller-then-buyer precedence and rejection rule,
                // but follows the SEM header layout to reach the identifiers.
                case "SEM":
                    // Only v1.0, v1.0.1 and v1.0.2 are checked for this format. Other version
                    // strings return true unchecked.
                    switch (VVMFE.VersioneXml)
                    {
                        // Reads Fes10Import. If it is null, no check happens for this version.
                        case "v1.0":
                            // The import object must be present for the comparison to run,
                            // otherwise the invoice is accepted.
                            if (VVMFE.Fes10Import != null)
                            {
                                if (AziendaCorrente != null)
                                {
                                    //Controllo se il docuemnto è di vendita (Causale 01 - VE)
                                    if (VVMFE.Fes10Import.FatturaElettronicaHeader.CedentePrestatore.IdFiscaleIVA != null)
                                    {
                                        // In this layout IdFiscaleIVA hangs directly off
                                        // CedentePrestatore, not off DatiAnagrafici.
                                        if (AziendaCorrente.PartitaIva == VVMFE.Fes10Import.FatturaElettronicaHeader.CedentePrestatore.IdFiscaleIVA.IdCodice.Trim() || AziendaCorrente.CodiceFiscale == VVMFE.Fes10Import.FatturaElettronicaHeader.CedentePrestatore.IdFiscaleIVA.IdCodice.Trim())
                                        {
                                            TipoCausaleFE = "Vendita";
                                            DescrizionePartitaFE = "Cliente";
                                        }
                                    }
                                    //Controllo se il docuemnto è di acquisto (Causale 02 - VE)
                                    if ((VVMFE.Fes10Import.FatturaElettronicaHeader.CessionarioCommittente.IdentificativiFiscali.IdFiscaleIVA != null && (AziendaCorrente.PartitaIva == VVMFE.Fes10Import.FatturaElettronicaHeader.CessionarioCommittente.IdentificativiFiscali.IdFiscaleIVA.IdCodice.Trim() || AziendaCorrente.CodiceFiscale == VVMFE.Fes10Import.FatturaElettronicaHeader.CessionarioCommittente.IdentificativiFiscali.IdFiscaleIVA.IdCodice.Trim())) || (!string.IsNullOrEmpty(VVMFE.Fes10Import.FatturaElettronicaHeader.CessionarioCommittente.IdentificativiFiscali.CodiceFiscale) && VVMFE.Fes10Import.FatturaElettronicaHeader.CessionarioCommittente.IdentificativiFiscali.CodiceFiscale == AziendaCorrente.CodiceFiscale))
                                    {
                                        // The buyer identifiers are read through
                                        // IdentificativiFiscali. The CodiceFiscale alternative is
                                        // used only when it is not empty.
                                        TipoCausaleFE = "Acquisti";
                                        DescrizionePartitaFE = "Fornitore";
                                    }
                                    // Rejection for SEM v1.0 when neither seller nor buyer
                                    // matched.
                                    if (string.IsNullOrEmpty(TipoCausaleFE))
                                    {
                                        MessageBox.Show("Documento non compatibile con azienda", Libreria.InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Stop);
                                        Ritorno = false;
                                    }
                                }
                            }
                            break;
                        // Same SEM rules applied to Fes101Import.
                        case "v1.0.1":
                            if (VVMFE.Fes101Import != null)
                            {
                                if (AziendaCorrente != null)
                                {
                                    //Controllo se il docuemnto è di vendita (Causale 01 - VE)
                                    if (VVMFE.Fes101Import.FatturaElettronicaHeader.CedentePrestatore.IdFiscaleIVA != null)
                                    {
                                        // Seller match for SEM v1.0.1, comparing the trimmed
                                        // IdCodice with the company VAT number or fiscal code.
                                        if (AziendaCorrente.PartitaIva == VVMFE.Fes101Import.FatturaElettronicaHeader.CedentePrestatore.IdFiscaleIVA.IdCodice.Trim() || AziendaCorrente.CodiceFiscale == VVMFE.Fes101Import.FatturaElettronicaHeader.CedentePrestatore.IdFiscaleIVA.IdCodice.Trim())
                                        {
                                            TipoCausaleFE = "Vendita";
                                            DescrizionePartitaFE = "Cliente";
                                        }
                                    }
                                    //Controllo se il docuemnto è di acquisto (Causale 02 - VE)
                                    if ((VVMFE.Fes101Import.FatturaElettronicaHeader.CessionarioCommittente.IdentificativiFiscali.IdFiscaleIVA != null && (AziendaCorrente.PartitaIva == VVMFE.Fes101Import.FatturaElettronicaHeader.CessionarioCommittente.IdentificativiFiscali.IdFiscaleIVA.IdCodice.Trim() || AziendaCorrente.CodiceFiscale == VVMFE.Fes101Import.FatturaElettronicaHeader.CessionarioCommittente.IdentificativiFiscali.IdFiscaleIVA.IdCodice.Trim())) || (!string.IsNullOrEmpty(VVMFE.Fes101Import.FatturaElettronicaHeader.CessionarioCommittente.IdentificativiFiscali.CodiceFiscale) && VVMFE.Fes101Import.FatturaElettronicaHeader.CessionarioCommittente.IdentificativiFiscali.CodiceFiscale == AziendaCorrente.CodiceFiscale))
                                    {
                                        // Buyer match for SEM v1.0.1 overrides a seller match.
                                        TipoCausaleFE = "Acquisti";
                                        DescrizionePartitaFE = "Fornitore";
                                    }
                                    if (string.IsNullOrEmpty(TipoCausaleFE))
                                    {
                                        MessageBox.Show("Documento non compatibile con azienda", Libreria.InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Stop);
                                        Ritorno = false;
                                    }
                                }
                            }
                            break;
                        // Last SEM version handled, reading Fes102Import.
                        case "v1.0.2":
                            if (VVMFE.Fes102Import != null)
                            {
                                if (AziendaCorrente != null)
                                {
                                    //Controllo se il docuemnto è di vendita (Causale 01 - VE)
                                    if (VVMFE.Fes102Import.FatturaElettronicaHeader.CedentePrestatore.IdFiscaleIVA != null)
                                    {
                                        // Seller match for SEM v1.0.2.
                                        if (AziendaCorrente.PartitaIva == VVMFE.Fes102Import.FatturaElettronicaHeader.CedentePrestatore.IdFiscaleIVA.IdCodice.Trim() || AziendaCorrente.CodiceFiscale == VVMFE.Fes102Import.FatturaElettronicaHeader.CedentePrestatore.IdFiscaleIVA.IdCodice.Trim())
                                        {
                                            TipoCausaleFE = "Vendita";
                                            DescrizionePartitaFE = "Cliente";
                                        }
                                    }
                                    //Controllo se il docuemnto è di acquisto (Causale 02 - VE)
                                    if ((VVMFE.Fes102Import.FatturaElettronicaHeader.CessionarioCommittente.IdentificativiFiscali.IdFiscaleIVA != null && (AziendaCorrente.PartitaIva == VVMFE.Fes102Import.FatturaElettronicaHeader.CessionarioCommittente.IdentificativiFiscali.IdFiscaleIVA.IdCodice.Trim() || AziendaCorrente.CodiceFiscale == VVMFE.Fes102Import.FatturaElettronicaHeader.CessionarioCommittente.IdentificativiFiscali.IdFiscaleIVA.IdCodice.Trim())) || (!string.IsNullOrEmpty(VVMFE.Fes102Import.FatturaElettronicaHeader.CessionarioCommittente.IdentificativiFiscali.CodiceFiscale) && VVMFE.Fes102Import.FatturaElettronicaHeader.CessionarioCommittente.IdentificativiFiscali.CodiceFiscale == AziendaCorrente.CodiceFiscale))
                                    {
                                        // Buyer match for SEM v1.0.2, with purchase taking
                                        // precedence when both sides match.
                                        TipoCausaleFE = "Acquisti";
                                        DescrizionePartitaFE = "Fornitore";
                                    }
                                    // Rejection for SEM v1.0.2 when no classification was
                                    // assigned.
                                    if (string.IsNullOrEmpty(TipoCausaleFE))
                                    {
                                        MessageBox.Show("Documento non compatibile con azienda", Libreria.InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Stop);
                                        Ritorno = false;
                                    }
                                }
                            }
                            break;
                    }
                    // Leaves the outer "SEM" case after the inner version switch.
                    break;
                // Any other FormatoXml value is accepted without checking and leaves both output
                // fields empty.
                default:
                    break;
            }
            // True means either the invoice matched the company, with TipoCausaleFE and
            // DescrizionePartitaFE set, or no check was possible, with both fields still empty.
            // Callers that need the classification have to test the fields too, not only this
            // value.
            return Ritorno;
        }
    }

}
