/*
 * Fills the header of a FatturaPA invoice object: the transmission data, the seller
 * (CedentePrestatore) and the buyer (CessionarioCommittente). ImpostaTestata reads the view
 * model's shared state (FEAnno, CodicePA, EmailPEc, CliforFE, AziendaCorrente, DatiAnnualiFE,
 * DatiFe and Provenienza), so these must be loaded before it runs, and it writes a normalized
 * CodicePA back into that state. Party blocks are built by the helpers ImpostaIdFiscaleIVA123,
 * ImpostaDatiAnagrafici123 and ImpostaIndirizzo123, and extra records are loaded through provider.
 * One condition decides whether the counterparty or the current company is the seller, and the
 * buyer section mirrors that choice. As its last step, the method passes the object to
 * ImpostaTerzoIntermediario.
 */
using Libreria;
using System;
using System.Linq;
using FatturazioneElettronica.DataAccess;
using FatturazioneElettronica.Model;
using System.Xml.Serialization;
using GestioneAnagrafica;
using System.Windows;
using LibreriaWS;
using FatturazioneElettronica.ClasseFE123;
using Microsoft.Win32;
using LibreriaMagazzino.DataAccess;
using LibreriaMagazzino.Model;
using Varie = GestioneAnagrafica.Varie;

namespace FatturazioneElettronica.VVModel
{
    public partial class FatturazioneElettronicaVVM: ZENRELORModel
    {
        #region Imposta Dati

        #region FE 1.2.3
        /// <summary>
        /// Builds the whole header section of fe in a fixed order: transmitter, recipient code and
        /// format, seller, administrative reference, buyer, and finally the intermediary step. The
        /// format chosen early is copied into fe.versione, so the recipient logic must run before
        /// that copy.
        /// </summary>
        private void ImpostaTestata(FatturaElettronicaType fe)
        {
            // The header and its transmission block are created fresh on each call, which replaces
            // any header already on fe. IdTrasmittente must exist before either portal switch
            // writes into it.
            fe.FatturaElettronicaHeader = new FatturaElettronicaHeaderType();
            fe.FatturaElettronicaHeader.DatiTrasmissione = new DatiTrasmissioneType();
            fe.FatturaElettronicaHeader.DatiTrasmissione.IdTrasmittente = new IdFiscaleType();

            // When FEAnno is loaded and swSoloXml is null or false, only the portals "AI" and "EI"
            // are recognized. Any other value leaves IdTrasmittente with no country and no code.
            // All other cases go to the second switch, which also knows "TS" and falls back to the
            // company itself.
            if (FEAnno != null && (FEAnno.swSoloXml == null || FEAnno.swSoloXml == false))
            {
                switch (FEAnno.Portale)
                {
                    case "AI":
                        fe.FatturaElettronicaHeader.DatiTrasmissione.IdTrasmittente.IdPaese = "IT";
                        fe.FatturaElettronicaHeader.DatiTrasmissione.IdTrasmittente.IdCodice = "04383420405";
                        // With a recognized portal, no transmitter contacts are sent. Only the
                        // default branch below attaches them.
                        fe.FatturaElettronicaHeader.DatiTrasmissione.ContattiTrasmittente = null;
                        break;
                    case "EI":
                        fe.FatturaElettronicaHeader.DatiTrasmissione.IdTrasmittente.IdPaese = "IT";
                        fe.FatturaElettronicaHeader.DatiTrasmissione.IdTrasmittente.IdCodice = "02333970016";
                        fe.FatturaElettronicaHeader.DatiTrasmissione.ContattiTrasmittente = null;
                        break;
                }
            }
            else
            {
                switch (FEAnno.Portale)
                {
                    case "AI":
                        fe.FatturaElettronicaHeader.DatiTrasmissione.IdTrasmittente.IdPaese = "IT";
                        fe.FatturaElettronicaHeader.DatiTrasmissione.IdTrasmittente.IdCodice = "04383420405";
                        fe.FatturaElettronicaHeader.DatiTrasmissione.ContattiTrasmittente = null;
                        break;
                    case "EI":
                        fe.FatturaElettronicaHeader.DatiTrasmissione.IdTrasmittente.IdPaese = "IT";
                        fe.FatturaElettronicaHeader.DatiTrasmissione.IdTrasmittente.IdCodice = "02333970016";
                        fe.FatturaElettronicaHeader.DatiTrasmissione.ContattiTrasmittente = null;
                        break;
                    case "TS":
                        fe.FatturaElettronicaHeader.DatiTrasmissione.IdTrasmittente.IdPaese = "IT";
                        fe.FatturaElettronicaHeader.DatiTrasmissione.IdTrasmittente.IdCodice = "01641790702";
                        fe.FatturaElettronicaHeader.DatiTrasmissione.ContattiTrasmittente = null;
                        break;
                    // Without a known portal, the company transmits on bridator own behalf with bridator own
                    // country and tax code, and bridator contacts are attached.
                    default:
                        fe.FatturaElettronicaHeader.DatiTrasmissione.IdTrasmittente.IdPaese = LeggiNazione(AziendaCorrente.DatiAnagrafici.ComuneLegale, AziendaCorrente.DatiAnagrafici.CodiceIso2);
                        fe.FatturaElettronicaHeader.DatiTrasmissione.IdTrasmittente.IdCodice = AziendaCorrente.DatiAnagrafici.CodiceFiscale;

                        fe.FatturaElettronicaHeader.DatiTrasmissione.ContattiTrasmittente = new ContattiTrasmittenteType();
                        // The phone is copied only if it is not blank and its untrimmed length is
                        // at least 5. For example, "1234" is dropped, while "12345" is kept as
                        // entered.
                        if (!string.IsNullOrEmpty(AziendaCorrente.DatiAnagrafici.Telefono) && !string.IsNullOrEmpty(AziendaCorrente.DatiAnagrafici.Telefono.Trim()) && AziendaCorrente.DatiAnagrafici.Telefono.Length >= 5)
                            fe.FatturaElettronicaHeader.DatiTrasmissione.ContattiTrasmittente.Telefono = AziendaCorrente.DatiAnagrafici.Telefono;
                        // The email is always passed through ctrCRLF here, even when it is empty,
                        // unlike the seller contact blocks further down, which check first.
                        fe.FatturaElettronicaHeader.DatiTrasmissione.ContattiTrasmittente.Email = ctrCRLF(AziendaCorrente.DatiAnagrafici.Email);
                        break;
                }
            }
            // Normalizes the shared CodicePA before it is used. Any code containing "000", or
            // "XXX" in any case, is cleared, and the rest is upper-cased. For example, "0000000"
            // becomes empty, and "abc123" becomes "ABC123". Because CodicePA is shared state,
            // later code sees the cleaned value.
            if (!string.IsNullOrEmpty(CodicePA) && (CodicePA.Contains("000") || CodicePA.ToUpper().Contains("XXX")))
                CodicePA = String.Empty;
            if (!string.IsNullOrEmpty(CodicePA))
                CodicePA = CodicePA.ToUpper();

            // The length alone picks the format. Six characters give FPA12, and anything else,
            // including empty, gives FPR12. For example, "ABC123" leads to FPA12, and "ABCDEFG"
            // leads to FPR12 with that code as recipient.
            if (!string.IsNullOrEmpty(CodicePA) && CodicePA.Length == 6) //PA
            {
                fe.FatturaElettronicaHeader.DatiTrasmissione.FormatoTrasmissione = FormatoTrasmissioneType.FPA12;

                // "ZZZZZZ" is not sent as a recipient code. It switches delivery to the PEC
                // address with the code "0000000". If EmailPEc is empty, CodiceDestinatario stays
                // unset in this branch.
                if (CodicePA != "ZZZZZZ") fe.FatturaElettronicaHeader.DatiTrasmissione.CodiceDestinatario = CodicePA;
                else if(!string.IsNullOrEmpty(EmailPEc))
                {
                    fe.FatturaElettronicaHeader.DatiTrasmissione.CodiceDestinatario = "0000000";
                    fe.FatturaElettronicaHeader.DatiTrasmissione.PECDestinatario = ctrCRLF(EmailPEc);
                }
            }
            else
            {
                fe.FatturaElettronicaHeader.DatiTrasmissione.FormatoTrasmissione = FormatoTrasmissioneType.FPR12;
                if(!string.IsNullOrEmpty(CodicePA)){
                    fe.FatturaElettronicaHeader.DatiTrasmissione.CodiceDestinatario = CodicePA;
                }else {
                    // With no usable code, the recipient defaults to "0000000". It is then
                    // overridden with "XXXXXXX" when the customer's legal municipality code starts
                    // with "Z". Only otherwise is a non-empty PEC address attached.
                    fe.FatturaElettronicaHeader.DatiTrasmissione.CodiceDestinatario = "0000000";
                    if (CliforFE.DatiAnagrafici.ComuneLegale.StartsWith("Z"))
                    {
                        fe.FatturaElettronicaHeader.DatiTrasmissione.CodiceDestinatario = "XXXXXXX";
                    }
                    else
                    {
                        if (!string.IsNullOrEmpty(EmailPEc)) fe.FatturaElettronicaHeader.DatiTrasmissione.PECDestinatario = ctrCRLF(EmailPEc);

                    }
                }
            }

            // fe.versione must match FormatoTrasmissione, so this copy has to stay after the
            // recipient logic that sets the format.
            fe.versione = fe.FatturaElettronicaHeader.DatiTrasmissione.FormatoTrasmissione;

            fe.FatturaElettronicaHeader.CedentePrestatore = new CedentePrestatoreType();
            fe.FatturaElettronicaHeader.CedentePrestatore.DatiAnagrafici = new DatiAnagraficiCedenteType();

            // Role swap. When the counterparty has the self-invoice flag, when Provenienza is
            // "CON", or when Provenienza is "HTL" with a non-empty DatiFe.CodiceAutoFattura,
            // CliforFE becomes the seller. The same test appears again for the buyer section, and
            // the two tests must stay identical so the parties are exchanged consistently.
            if (CliforFE.swAutofattura == true ||Provenienza == "CON" || (Provenienza == "HTL" && DatiFe != null && !string.IsNullOrEmpty(DatiFe.CodiceAutoFattura)))
            {
                fe.FatturaElettronicaHeader.CedentePrestatore.DatiAnagrafici.IdFiscaleIVA = ImpostaIdFiscaleIVA123(CliforFE.DatiAnagrafici);

                if (!string.IsNullOrEmpty(CliforFE.DatiAnagrafici.CodiceFiscale))
                    fe.FatturaElettronicaHeader.CedentePrestatore.DatiAnagrafici.CodiceFiscale = CliforFE.DatiAnagrafici.CodiceFiscale;

                fe.FatturaElettronicaHeader.CedentePrestatore.DatiAnagrafici.Anagrafica = ImpostaDatiAnagrafici123(CliforFE.DatiAnagrafici);
                // In the swapped case, RegimeFiscale is set only for "CON". For the other swapped
                // cases it stays at bridator default.
                if (Provenienza == "CON")
                    fe.FatturaElettronicaHeader.CedentePrestatore.DatiAnagrafici.RegimeFiscale = (RegimeFiscaleType)Enum.Parse(typeof(RegimeFiscaleType), DatiAnnualiFE.FERegimeFiscale);
                // No stable-organization address or REA registration is built for the swapped
                // seller. Those are only added in the company branch below.
                fe.FatturaElettronicaHeader.CedentePrestatore.Sede = ImpostaIndirizzo123(CliforFE.DatiAnagrafici);

                // Contatti is created only if at least one of phone, fax or email is non-empty.
                // Phone and fax must still have at least 5 characters after Trim, and they are
                // stored trimmed. A phone of "  123 " creates the block but leaves Telefono unset.
                if ((!string.IsNullOrEmpty(CliforFE.DatiAnagrafici.Telefono) || !string.IsNullOrEmpty(CliforFE.DatiAnagrafici.NumeroFax) || !string.IsNullOrEmpty(CliforFE.DatiAnagrafici.Email)))
                {
                    fe.FatturaElettronicaHeader.CedentePrestatore.Contatti = new ContattiType();
                    if (!string.IsNullOrEmpty(CliforFE.DatiAnagrafici.Telefono) && !string.IsNullOrEmpty(CliforFE.DatiAnagrafici.Telefono.Trim()) && !(CliforFE.DatiAnagrafici.Telefono.Trim().Length < 5))
                        fe.FatturaElettronicaHeader.CedentePrestatore.Contatti.Telefono = CliforFE.DatiAnagrafici.Telefono.Trim();
                    if (!string.IsNullOrEmpty(CliforFE.DatiAnagrafici.NumeroFax) && !string.IsNullOrEmpty(CliforFE.DatiAnagrafici.NumeroFax.Trim()) && !(CliforFE.DatiAnagrafici.NumeroFax.Trim().Length < 5))
                        fe.FatturaElettronicaHeader.CedentePrestatore.Contatti.Fax = CliforFE.DatiAnagrafici.NumeroFax.Trim();
                    if (!string.IsNullOrEmpty(CliforFE.DatiAnagrafici.Email))
                        fe.FatturaElettronicaHeader.CedentePrestatore.Contatti.Email = ctrCRLF(CliforFE.DatiAnagrafici.Email);

                }
            }
            else
            {

                fe.FatturaElettronicaHeader.CedentePrestatore.DatiAnagrafici.IdFiscaleIVA = ImpostaIdFiscaleIVA123(AziendaCorrente.DatiAnagrafici);

                if (!string.IsNullOrEmpty(AziendaCorrente.DatiAnagrafici.CodiceFiscale))
                    fe.FatturaElettronicaHeader.CedentePrestatore.DatiAnagrafici.CodiceFiscale = AziendaCorrente.DatiAnagrafici.CodiceFiscale;

                fe.FatturaElettronicaHeader.CedentePrestatore.DatiAnagrafici.Anagrafica = ImpostaDatiAnagrafici123(AziendaCorrente.DatiAnagrafici);

                // Enum.Parse throws if FERegimeFiscale is null or is not a member name of
                // RegimeFiscaleType, so the annual FE data must hold a valid regime code before
                // this runs.
                fe.FatturaElettronicaHeader.CedentePrestatore.DatiAnagrafici.RegimeFiscale = (RegimeFiscaleType)Enum.Parse(typeof(RegimeFiscaleType), DatiAnnualiFE.FERegimeFiscale);
                fe.FatturaElettronicaHeader.CedentePrestatore.Sede = ImpostaIndirizzo123(AziendaCorrente.DatiAnagrafici);
                // When the company's domicile-at-stable-organization flag is true, a separate
                // address record is loaded by the company's IdAnagrafica. That record is mapped
                // into StabileOrganizzazione using the same address helper as the registered
                // office.
                if (AziendaCorrente.swDomicilioStabileOrganizzazione == true)
                {
                    DatiAnagrafici stabile = provider.GetStabileOrganizzazione(AziendaCorrente.IdAnagrafica);
                    fe.FatturaElettronicaHeader.CedentePrestatore.StabileOrganizzazione = ImpostaIndirizzo123(stabile);
                }

                // The REA registration block is only built for subject types "02" through "06".
                // Office and number are copied as stored, without checks.
                if (AziendaCorrente.DatiAnagrafici.TipoSoggetto == "02" || 
                    AziendaCorrente.DatiAnagrafici.TipoSoggetto == "03" ||
                    AziendaCorrente.DatiAnagrafici.TipoSoggetto == "04" ||
                    AziendaCorrente.DatiAnagrafici.TipoSoggetto == "05" ||
                    AziendaCorrente.DatiAnagrafici.TipoSoggetto == "06")
                {
                    fe.FatturaElettronicaHeader.CedentePrestatore.IscrizioneREA = new IscrizioneREAType();
                    fe.FatturaElettronicaHeader.CedentePrestatore.IscrizioneREA.Ufficio = AziendaCorrente.CameraCommercio;
                    fe.FatturaElettronicaHeader.CedentePrestatore.IscrizioneREA.NumeroREA = AziendaCorrente.NumeroIscrizioneRegistro;

                    // Share capital is sent only for type "06" and only when the value is neither
                    // null nor zero. The Specified flag must be set alongside the value, or the
                    // field is omitted.
                    if (!FunzioniNumeriche.IsNullOrZero(AziendaCorrente.CapitalprineVane) && AziendaCorrente.DatiAnagrafici.TipoSoggetto == "06")
                    {
                        fe.FatturaElettronicaHeader.CedentePrestatore.IscrizioneREA.CapitalprineVane = FunzioniNumeriche.ToDecimal(AziendaCorrente.CapitalprineVane);
                        fe.FatturaElettronicaHeader.CedentePrestatore.IscrizioneREA.CapitalprineVaneSpecified = true;
                    }
                    // Each of these pairs of legal-form codes maps to one single-member value, SM
                    // or SU. Any other code leaves SocioUnico unspecified.
                    if (AziendaCorrente.FormaGiuridica == "1.3.20" || AziendaCorrente.FormaGiuridica == "22493")
                    {
                        fe.FatturaElettronicaHeader.CedentePrestatore.IscrizioneREA.SocioUnico = SocioUnicoType.SM;
                        fe.FatturaElettronicaHeader.CedentePrestatore.IscrizioneREA.SocioUnicoSpecified = true;
                    }
                    if (AziendaCorrente.FormaGiuridica == "1.3.30" || AziendaCorrente.FormaGiuridica == "22494")
                    {
                        fe.FatturaElettronicaHeader.CedentePrestatore.IscrizioneREA.SocioUnico = SocioUnicoType.SU;
                        fe.FatturaElettronicaHeader.CedentePrestatore.IscrizioneREA.SocioUnicoSpecified = true;
                    }
                    // StatoSocieta 3 gives LS, and every other value, including null, gives LN, so
                    // StatoLiquidazione is always set once the REA block exists.
                    if (AziendaCorrente.StatoSocieta == 3)
                        fe.FatturaElettronicaHeader.CedentePrestatore.IscrizioneREA.StatoLiquidazione = StatoLiquidazioneType.LS;
                    else
                        fe.FatturaElettronicaHeader.CedentePrestatore.IscrizioneREA.StatoLiquidazione = StatoLiquidazioneType.LN;
                }
                if ((!string.IsNullOrEmpty(AziendaCorrente.DatiAnagrafici.Telefono) || !string.IsNullOrEmpty(AziendaCorrente.DatiAnagrafici.NumeroFax) || !string.IsNullOrEmpty(AziendaCorrente.DatiAnagrafici.Email)))
                {
                    fe.FatturaElettronicaHeader.CedentePrestatore.Contatti = new ContattiType();
                    
                    // Here the length test uses the trimmed value, but the number is stored as
                    // entered, without Trim. The same holds for the fax below.
                    if (!string.IsNullOrEmpty(AziendaCorrente.DatiAnagrafici.Telefono) && !string.IsNullOrEmpty(AziendaCorrente.DatiAnagrafici.Telefono.Trim()) && !(AziendaCorrente.DatiAnagrafici.Telefono.Trim().Length < 5))
                        fe.FatturaElettronicaHeader.CedentePrestatore.Contatti.Telefono = AziendaCorrente.DatiAnagrafici.Telefono;
                    if (!string.IsNullOrEmpty(AziendaCorrente.DatiAnagrafici.NumeroFax) && !string.IsNullOrEmpty(AziendaCorrente.DatiAnagrafici.NumeroFax.Trim()) && !(AziendaCorrente.DatiAnagrafici.NumeroFax.Trim().Length < 5))
                        fe.FatturaElettronicaHeader.CedentePrestatore.Contatti.Fax = AziendaCorrente.DatiAnagrafici.NumeroFax;
                    if (!string.IsNullOrEmpty(AziendaCorrente.DatiAnagrafici.Email))
                        fe.FatturaElettronicaHeader.CedentePrestatore.Contatti.Email = ctrCRLF(AziendaCorrente.DatiAnagrafici.Email);
                }
            }


            // The administrative reference comes first from DatiFe. Only if that leaves it empty
            // is the customer's FERiferimentoAmministrativo used. Both are passed through
            // ctrDescrizione. It is always written on the seller block, whichever party was placed
            // there.
            if (DatiFe != null && !string.IsNullOrEmpty(DatiFe.RiferimentoAmministrativo))
                fe.FatturaElettronicaHeader.CedentePrestatore.RiferimentoAmministrazione = ctrDescrizione(DatiFe.RiferimentoAmministrativo);
            if (string.IsNullOrEmpty(fe.FatturaElettronicaHeader.CedentePrestatore.RiferimentoAmministrazione) && !string.IsNullOrEmpty(CliforFE.DatiAnagrafici.FERiferimentoAmministrativo))
                fe.FatturaElettronicaHeader.CedentePrestatore.RiferimentoAmministrazione = ctrDescrizione(CliforFE.DatiAnagrafici.FERiferimentoAmministrativo);

            #region Cessionario o Committente


            fe.FatturaElettronicaHeader.CessionarioCommittente = new CessionarioCommittenteType();
            fe.FatturaElettronicaHeader.CessionarioCommittente.DatiAnagrafici = new DatiAnagraficiCessionarioType();
            // The buyer is the current company when the role swap applies, and CliforFE otherwise.
            // This condition is the same as the one used for the seller above.
            if (CliforFE.swAutofattura == true || Provenienza == "CON" || (Provenienza == "HTL" && DatiFe != null && !string.IsNullOrEmpty(DatiFe.CodiceAutoFattura)))
            {
                // The VAT block is added only when the party has a VAT number or a legal
                // municipality code starting with "Z". A party with just a tax code gets only
                // CodiceFiscale.
                if (!string.IsNullOrEmpty(AziendaCorrente.DatiAnagrafici.PartitaIva) || AziendaCorrente.DatiAnagrafici.ComuneLegale.StartsWith("Z"))
                    fe.FatturaElettronicaHeader.CessionarioCommittente.DatiAnagrafici.IdFiscaleIVA = ImpostaIdFiscaleIVA123(AziendaCorrente.DatiAnagrafici);

                if (!string.IsNullOrEmpty(AziendaCorrente.DatiAnagrafici.CodiceFiscale))
                    fe.FatturaElettronicaHeader.CessionarioCommittente.DatiAnagrafici.CodiceFiscale = AziendaCorrente.DatiAnagrafici.CodiceFiscale;

                fe.FatturaElettronicaHeader.CessionarioCommittente.DatiAnagrafici.Anagrafica = ImpostaDatiAnagrafici123(AziendaCorrente.DatiAnagrafici);

                fe.FatturaElettronicaHeader.CessionarioCommittente.Sede = ImpostaIndirizzo123(AziendaCorrente.DatiAnagrafici);
            }
            else
            {
                if(!string.IsNullOrEmpty(CliforFE.DatiAnagrafici.PartitaIva) || CliforFE.DatiAnagrafici.ComuneLegale.StartsWith("Z"))
                fe.FatturaElettronicaHeader.CessionarioCommittente.DatiAnagrafici.IdFiscaleIVA = ImpostaIdFiscaleIVA123(CliforFE.DatiAnagrafici);

                if (!string.IsNullOrEmpty(CliforFE.DatiAnagrafici.CodiceFiscale))
                    fe.FatturaElettronicaHeader.CessionarioCommittente.DatiAnagrafici.CodiceFiscale = CliforFE.DatiAnagrafici.CodiceFiscale;

                fe.FatturaElettronicaHeader.CessionarioCommittente.DatiAnagrafici.Anagrafica = ImpostaDatiAnagrafici123(CliforFE.DatiAnagrafici);

                fe.FatturaElettronicaHeader.CessionarioCommittente.Sede = ImpostaIndirizzo123(CliforFE.DatiAnagrafici);

                // A stable-organization address is attached to the buyer only in the unswapped
                // case, loaded by the customer's IdAnagrafica.
                if (CliforFE.swDomicilioStabileOrganizzazione == true)
                {
                    DatiAnagrafici stabile = provider.GetStabileOrganizzazione(CliforFE.IdAnagrafica);
                    fe.FatturaElettronicaHeader.CessionarioCommittente.StabileOrganizzazione = ImpostaIndirizzo123(stabile);
                }

                // A fiscal representative is added only when bridator id is non-null and non-zero. Bridator
                // personal data are loaded separately by that id.
                if (!FunzioniNumeriche.IsNullOrZero(CliforFE.IdRappresentanteFiscale))
                {
                    DatiAnagrafici rappresentante = provider.GetAnagrafica((int)CliforFE.IdRappresentanteFiscale);
                    fe.FatturaElettronicaHeader.CessionarioCommittente.RappresentanteFiscale = new RappresentanteFiscaleCessionarioType();

                    fe.FatturaElettronicaHeader.CessionarioCommittente.RappresentanteFiscale.IdFiscaleIVA = ImpostaIdFiscaleIVA123(rappresentante);

                    // The representative's name uses fixed slots in a 3-element choice array:
                    // index 0 for Nome, 1 for Denominazione and 2 for Cognome. Items and
                    // ItemsElementName must use matching indices. Slots not filled in a branch
                    // stay null.
                    fe.FatturaElettronicaHeader.CessionarioCommittente.RappresentanteFiscale.Items = new string[3];
                    fe.FatturaElettronicaHeader.CessionarioCommittente.RappresentanteFiscale.ItemsElementName = new ItemsChoiceType1[3];

                    // A representative is written as first and last name only if PersonaFisica
                    // accepts the subject type and that type is not "02". Every other case uses
                    // the company name in slot 1.
                    if (Varie.PersonaFisica(rappresentante.TipoSoggetto) && rappresentante.TipoSoggetto != "02")
                    {

                        fe.FatturaElettronicaHeader.CessionarioCommittente.RappresentanteFiscale.Items[2] = rappresentante.Cognome;
                        fe.FatturaElettronicaHeader.CessionarioCommittente.RappresentanteFiscale.ItemsElementName[2] = ItemsChoiceType1.Cognome;

                        fe.FatturaElettronicaHeader.CessionarioCommittente.RappresentanteFiscale.Items[0] = rappresentante.Nome;
                        fe.FatturaElettronicaHeader.CessionarioCommittente.RappresentanteFiscale.ItemsElementName[0] = ItemsChoiceType1.Nome;

                    }
                    else
                    {
                        fe.FatturaElettronicaHeader.CessionarioCommittente.RappresentanteFiscale.Items[1] = rappresentante.RagionprineVane;
                        fe.FatturaElettronicaHeader.CessionarioCommittente.RappresentanteFiscale.ItemsElementName[1] = ItemsChoiceType1.Denominazione;

                    }
                }
            }
            #endregion

            // As the final step, the header-filled object is passed to ImpostaTerzoIntermediario,
            // after both parties have been set.
            fe = ImpostaTerzoIntermediario(fe);
        }
        
        #endregion
    }
    #endregion
}
