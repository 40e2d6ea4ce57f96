/*
 * Builds the XML files for employment communications and writes each one to a path the caller
 * chooses. CreaVardatori builds a Variazioni document for a transfer: the current employer comes
 * from the first relationship's activity, and it holds one work site with one worker entry per
 * relationship id. Crea builds a single-worker document in which the TipoUnilav value selects the
 * Item payload. IsMarittimo chooses between the Model.RapportoLavoro type and the global::Unimare
 * type. All data comes from the UnilavProvider created in the constructor. Each method opens the
 * output file, fills the object graph, serializes it with XmlSerializer and closes the file.
 */
using Controlli;
using Libreria.GestioneTabelle;
using System;
using System.Collections.Generic;
using System.Collections.ObjectModel;
using System.IO;
using System.Linq;
using Unilav.DataAccess;
using Unilav.Model;
using Unilav.Views;
using System.Xml.Serialization;

namespace Unilav.VVModel
{
    public class UnilavVVM
    {

        private string descrizioneforzamaggiore;
        /// <summary>
        /// Set by Crea: false after a document of the Model type is written, true once the
        /// marittimo branch is entered. CreaVardatori does not touch it.
        /// </summary>
        public bool Unimare
        {
            get
            {
                return unimare;
            }
            set
            {
                unimare = value;
            }
        }
        public UnilavVVM()
        {
            provider = new UnilavProvider();
        }
        /// <summary>
        /// Holds the last non-marittimo document built by Crea. The marittimo branch never assigns
        /// it, so after such a call it still holds the earlier value.
        /// </summary>
        public Model.RapportoLavoro Unilav { get; set; }

        private UnilavProvider provider;

        private Variazioni Vardatori { get; set; }

        private bool unimare;

        public void CreaVardatori(ObservableCollection<int?> idrapporti, string destinazionefile, DateTime DataUnilav, string TipoVarDatori,
                    DateTime? DataTermineUnilav, string tipocomunicazione, string comprec, int? idvecchiaazienda, bool swadeguominimoanpal)
        {
            // The employer and delegate are taken from the first relationship only. An empty
            // collection makes First() throw, and a null first id makes the int cast throw.
            int idAttivita = provider.GetIdAttivita((int)idrapporti.First());
            XmlSerializer x;
            // Creating the writer creates or overwrites the file at once, before any data is read
            // from the provider.
            System.IO.StreamWriter fs = new System.IO.StreamWriter(destinazionefile);
            Vardatori = new Variazioni();
            // Sixteen '0' characters are written as the communication code.
            Vardatori.codiceComunicazione = new string('0', 16);
            Vardatori.codiceComunicazionePrec = comprec;
            Vardatori.dataInvio = DateTime.Now;
            Model.RapportoLavoroDatoreLavoro datoreLavoro = provider.GetDatoreLavoro(idAttivita);

            Vardatori.DatoreAttuale = new DatoreSede();
            Vardatori.DatoreAttuale.codiceFiscale = datoreLavoro.codiceFiscale;
            Vardatori.DatoreAttuale.denominazione = datoreLavoro.denominazione;
            Vardatori.DatoreAttuale.PubblicaAmministrazione = SiNo.NO;

            Vardatori.DatoreAttuale.Sede = new IndirizzoConRecapitiItaliano();
            Vardatori.DatoreAttuale.Sede.cap = datoreLavoro.SedeLegale.cap;
            Vardatori.DatoreAttuale.Sede.Comune = datoreLavoro.SedeLegale.Comune;
            Vardatori.DatoreAttuale.Sede.email = datoreLavoro.SedeLegale.email;
            Vardatori.DatoreAttuale.Sede.fax = datoreLavoro.SedeLegale.fax;
            Vardatori.DatoreAttuale.Sede.Indirizzo = datoreLavoro.SedeLegale.Indirizzo;
            Vardatori.DatoreAttuale.Sede.telefono = datoreLavoro.SedeLegale.telefono;

            if (datoreLavoro.DatoreAnagraficaCompleta != null)
            {
                Vardatori.DatoreAttuale.DatoreAnagraficaCompleta = new DatoreAnagraficaCompleta();
                Vardatori.DatoreAttuale.DatoreAnagraficaCompleta.cittadinanza = datoreLavoro.DatoreAnagraficaCompleta.cittadinanza;
                Vardatori.DatoreAttuale.DatoreAnagraficaCompleta.cognome = datoreLavoro.DatoreAnagraficaCompleta.cognome;
            }
            else Vardatori.DatoreAttuale.DatoreAnagraficaCompleta = null;

            if (datoreLavoro.DatoreDatiExtraCE != null)
            {
                Vardatori.DatoreAttuale.DatoreDatiExtraCE = new DatoreDatiExtraCE();
                Vardatori.DatoreAttuale.DatoreDatiExtraCE.dataScadenzaPS = datoreLavoro.DatoreDatiExtraCE.dataScadenzaPS;
                Vardatori.DatoreAttuale.DatoreDatiExtraCE.motivoPermesso = datoreLavoro.DatoreDatiExtraCE.motivoPermesso;
                Vardatori.DatoreAttuale.DatoreDatiExtraCE.numeroDocumento = datoreLavoro.DatoreDatiExtraCE.numeroDocumento;
                Vardatori.DatoreAttuale.DatoreDatiExtraCE.questura = datoreLavoro.DatoreDatiExtraCE.questura;
                Vardatori.DatoreAttuale.DatoreDatiExtraCE.tipoDocumento = datoreLavoro.DatoreDatiExtraCE.tipoDocumento;
            }
            else Vardatori.DatoreAttuale.DatoreDatiExtraCE = null;

            Vardatori.DatoreAttuale.Settore = datoreLavoro.Settore;

            Vardatori.delegato = provider.GetCoficeFiscaleDelegato(idAttivita);
            Vardatori.TipoComunicazione = "01"; // fissa
            Vardatori.tipoDelegato = provider.GetTipoProfessionista(idAttivita);

            VariazioniTrasferimentoAzienda fittoramo = new VariazioniTrasferimentoAzienda();
            fittoramo.codiceTrasferimento = TipoVarDatori;
            fittoramo.dataInizio = DataUnilav;
            // The end date is written only for code "02" with a date supplied. In every other case
            // the Specified flag is false, so XmlSerializer leaves dataFineAffittoRamo out of the
            // XML.
            if (TipoVarDatori == "02" && DataTermineUnilav.HasValue)
            {
                fittoramo.dataFineAffittoRamo = DataTermineUnilav.Value;
                fittoramo.dataFineAffittoRamoSpecified = true;
            }
            else fittoramo.dataFineAffittoRamoSpecified = false;
            fittoramo.DatorePrecedente = provider.GetDatorePrecedente(idvecchiaazienda, idAttivita);

            VariazioniTrasferimentoAziendaSedeLavoro sede = new VariazioniTrasferimentoAziendaSedeLavoro();
            provider.CaricaDatiAnagraficiSede(idAttivita, ref sede);

            List<VariazioniTrasferimentoAziendaSedeLavoroLavoratori> lavoratori = new List<VariazioniTrasferimentoAziendaSedeLavoroLavoratori>();
            // A single work site is used. Every worker gathered in the loop below is attached to
            // this one entry.
            fittoramo.SedeLavoro = new VariazioniTrasferimentoAziendaSedeLavoro[1];
            fittoramo.SedeLavoro[0] = sede;

            // Each id adds one Lavoratori entry, in the collection's order. Duplicate ids produce
            // duplicate entries, and a null id throws at the cast.
            foreach (int? idrapporto in idrapporti)
            {
                idAttivita = provider.GetIdAttivita((int)idrapporto);
                VariazioniTrasferimentoAziendaSedeLavoroLavoratori lav = provider.GetLavoratoreVarDatori((int)idrapporto, DataTermineUnilav, swadeguominimoanpal);
                lavoratori.Add(lav);
            }

            fittoramo.SedeLavoro[0].Lavoratori = lavoratori.ToArray();

            Vardatori.Item = fittoramo;

            // The serializer is built from the runtime type of Vardatori, so the root element and
            // namespaces follow that class's attributes.
            x = new XmlSerializer(Vardatori.GetType());
            x.Serialize(fs, Vardatori);
            fs.Close();
        }



        public void Crea(int idAttivita, TipoUnilav Tipo, string destinazionefile, DateTime DataUnilav, string TipoLicenziamento,
                    DateTime? DataTermineUnilav, string tipocomunicazione, string comprec, string tipologia, string cp2011,
                    string tipostagionale, int? giornateagricole, bool? forzamaggiore, bool swadeguominimoanpal)
        {
            // The confirmation comes before the StreamWriter is created, so answering No returns
            // without creating or truncating the output file.
            if (tipostagionale == "G")
            {
                var dialogBoxResult = System.Windows.MessageBox.Show("Confermi l'utilizzo del tipo stagionalità G?", Libreria.InfoGlobali.TitoloMessaggio, System.Windows.MessageBoxButton.YesNo);
                if (dialogBoxResult == System.Windows.MessageBoxResult.No)
                    return;
            }

            XmlSerializer x;
            StreamWriter fs = new StreamWriter(destinazionefile);

            // Marittimo activities use a separate object model and serializer. The two branches
            // share only the output stream, which is closed at the end.
            if (!provider.IsMarittimo(idAttivita))
            {

                Unilav = new Model.RapportoLavoro();
                Unilav.codiceComunicazione = new string('0', 16);

                // The delegate's fiscal code is read only when a professional type exists.
                // Otherwise both attributes stay null and XmlSerializer omits them.
                string tipodelegato = provider.GetTipoProfessionista(idAttivita);
                if (!string.IsNullOrEmpty(tipodelegato))
                {
                    Unilav.tipoDelegato = tipodelegato;
                    Unilav.delegato = provider.GetCoficeFiscaleDelegato(idAttivita);
                }


                Unilav.dataInvio = System.DateTime.Now;

                // A null forzamaggiore counts as false, so the NO branch is taken.
                if (forzamaggiore.GetValueOrDefault())
                {
                    Unilav.assunzioneForzaMaggiore = Model.SiNo.SI;
                    // The previous description is offered as the default, because the field keeps
                    // bridator value between calls on the same instance.
                    Controlli.InputBox box = new Controlli.InputBox("Descrizione forza maggiore", descrizioneforzamaggiore, 50);
                    box.ShowDialog();
                    descrizioneforzamaggiore = box.ValoreStringa;

                    Unilav.descrizioneForzaMaggiore = descrizioneforzamaggiore;
                }
                else
                    Unilav.assunzioneForzaMaggiore = Model.SiNo.NO;

                Unilav.emailDelegato = provider.GetEmailDelegato(idAttivita);
                bool isassunzione = Tipo == TipoUnilav.Assunzione;
                Unilav.Lavoratore = provider.GetLavoratore(idAttivita, isassunzione);
                // For terminations and extensions, ModelloQ is cleared when extraCE data is
                // present, so that element is not written.
                if ((Tipo == TipoUnilav.Licenziamento || Tipo == TipoUnilav.Proroga) && Unilav.Lavoratore.extraCE != null)
                    Unilav.Lavoratore.extraCE.ModelloQ = null;

                Unilav.DatoreLavoro = provider.GetDatoreLavoro(idAttivita);
                Unilav.TipoComunicazione = tipocomunicazione;
                // When comprec is empty, codiceComunicazionePrec stays null and is omitted from
                // the XML.
                if (!string.IsNullOrEmpty(comprec))
                    Unilav.codiceComunicazionePrec = comprec;


                switch (Tipo)
                {
                    case TipoUnilav.Assunzione:
                        Unilav.Item = provider.GetAssunzione(idAttivita, DataUnilav, DataTermineUnilav, swadeguominimoanpal);
                        // GetAssunzione must return a RapportoLavoroInizioRapporto. Otherwise the
                        // as-cast yields null and the next assignment throws.
                        var contratto = Unilav.Item as Model.RapportoLavoroInizioRapporto;
                        contratto.TipologiaContrattuale = tipologia;
                        
                        contratto.qualificaProfessionale = cp2011;

                        // A day count, for example 120, is written as the string "120", and the
                        // agriculture flag is set to SI with it.
                        if (giornateagricole != null)
                        {
                            contratto.ggLavorativePreviste = giornateagricole.Value.ToString();
                            contratto.lavoroInAgricoltura = Model.SiNo.SI;
                        }

                        // Any non-empty seasonal code sets the flag. The check below also fires
                        // when the provider had already set lavoroStagionale to SI.
                        if (!string.IsNullOrEmpty(tipostagionale))
                            contratto.lavoroStagionale = Model.SiNo.SI;

                        if (contratto.lavoroStagionale == Model.SiNo.SI)
                        {
                            contratto.dataFineSpecified = true;
                            // DateTime compared with DateTime? is lifted, so a null
                            // DataTermineUnilav counts as different and the question is still
                            // asked. On Yes, the training end date is copied from
                            // contratto.dataFine, not from DataTermineUnilav.
                            if (contratto.dataFinePeriodoFormativoSpecified && contratto.dataFinePeriodoFormativo != DataTermineUnilav)
                            {
                                var risp = System.Windows.MessageBox.Show("Vuoi impostare per " + Unilav.Lavoratore.AnagraficaCompleta.cognome 
                                    + " " + Unilav.Lavoratore.AnagraficaCompleta.nome+ " la data di fine rapporto come data del periodo formativo?",
                                    Libreria.InfoGlobali.TitoloMessaggio,
                                    System.Windows.MessageBoxButton.YesNo);

                                if (risp == System.Windows.MessageBoxResult.Yes)
                                {
                                    contratto.dataFinePeriodoFormativo = contratto.dataFine;
                                }
                            }
                        }

                        // Traineeship data is added only when the pay type code is "T". The same
                        // check is repeated in each case.
                        if (provider.GetTipoPaghe(idAttivita) == "T")
                        {
                            Unilav.Tirocinio = provider.GetDatiTirocinio(idAttivita);
                        }

                        break;
                    case TipoUnilav.Licenziamento:
                        Unilav.Item = provider.GetLicenziamento(idAttivita, DataUnilav, TipoLicenziamento, swadeguominimoanpal);
                        if (provider.GetTipoPaghe(idAttivita) == "T")
                        {
                            Unilav.Tirocinio = provider.GetDatiTirocinio(idAttivita);
                        }
                        break;
                    case TipoUnilav.Proroga:
                        Unilav.Item = provider.GetProroga(idAttivita, DataUnilav, swadeguominimoanpal, giornateagricole);
                        if (provider.GetTipoPaghe(idAttivita) == "T")
                        {
                            Unilav.Tirocinio = provider.GetDatiTirocinio(idAttivita);
                        }
                        break;
                }

                x = new XmlSerializer(Unilav.GetType());
                x.Serialize(fs, Unilav);
                Unimare = false;

            }
            else
            {
                Unimare = true;
                var rapporto = new global::Unimare.RapportoLavoro();
                rapporto.codiceComunicazione = new string('0', 16);

                string tipodelegato = provider.GetTipoProfessionista(idAttivita);
                if (!string.IsNullOrEmpty(tipodelegato))
                {
                    rapporto.tipoDelegato = tipodelegato;
                    rapporto.delegato = provider.GetCoficeFiscaleDelegato(idAttivita);
                    rapporto.emailDelegato = provider.GetEmailDelegato(idAttivita);
                }

                rapporto.dataInvio = System.DateTime.Now;
                rapporto.assunzioneForzaMaggiore = global::Unimare.SiNo.NO;

                bool isassunzione = Tipo == TipoUnilav.Assunzione;
                rapporto.Lavoratore = provider.GetLavoratoreUnimare(idAttivita, isassunzione);

                rapporto.DatoreLavoro = provider.GetDatoreLavoroUnimare(idAttivita);
                rapporto.TipoComunicazione = tipocomunicazione;
                provider.CaricaDatiUnimare(rapporto, idAttivita);

                switch (Tipo)
                {
                    case TipoUnilav.Assunzione:
                        var contratto = provider.GetAssunzioneUnimare(idAttivita, DataUnilav);
                        rapporto.Item = contratto;
                        break;
                    case TipoUnilav.Licenziamento:
                        rapporto.Item = provider.GetLicenziamentoUnimare(idAttivita, DataUnilav, TipoLicenziamento);
                        break;
                    case TipoUnilav.Proroga:
                        rapporto.Item = provider.GetProrogaUnimare(idAttivita, DataUnilav);
                        // Among the cases in either branch, only a marittimo Proroga writes back
                        // through the provider. The call runs before the XML is serialized.
                        provider.Aggiornadatatermine(idAttivita, DataUnilav);
                        break;
                }

                // Setting SedeLavoro to null when RapportoATerraComandata is NO makes
                // XmlSerializer omit the element.
                if (rapporto.DatoreLavoro.RapportoATerraComandata == global::Unimare.SiNo.NO)
                    rapporto.DatoreLavoro.SedeLavoro = null;

                // These prefixes are declared on the root, so the output uses "mare" and "xsi"
                // instead of generated prefixes.
                var ns = new XmlSerializerNamespaces();
                ns.Add("mare", "http://servizi.lavoro.gov.it/unimare");
                ns.Add("xsi", "http://www.w3.org/2001/XMLSchema-instance");
                x = new XmlSerializer(rapporto.GetType());
                // Set just before serialization. In the other branch, the constructor of
                // Model.RapportoLavoro already sets the same value.
                rapporto.versione = "CO250402R1";
                x.Serialize(fs, rapporto, ns);

            }

            // Closing flushes the buffered XML to disk for both branches.
            fs.Close();
        }

    }
}
