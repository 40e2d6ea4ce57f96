using System;
using System.Collections.Generic;
using System.Collections.ObjectModel;
using System.Linq;
using System.Windows;
using Aziende.Model;
using Aziende.ucAziende;
using GestioneAnagrafica.Gestione_Comune;
using GestioneAnagrafica.Gestione_Rubrica;
using GestioneAnagrafica.Informazioni;
using GestioneAnagrafica.Model;
using GestioneAnagrafica.Rubrica;
using Libreria;
using Libreria.GestioneTabelle;
using LibreriaPaghe;
using Main;
using LibreriaWS;
using LibreriaWS.WSAttivazioni;

namespace Aziende.VVModel
{
    public partial class AziendeVVM : ZENRELORModel
    {
        internal void SelezioneUtenteFE()
        {
            // Both selections are cleared first, so a company with no matching FE entry shows an
            // empty choice rather than the previous company's entry.
            FE = null;
            FEAnno = null;
            // Ho selezionato un utente e vado a proporre quello selezionato in precedenza
            if (ListaFE != null)
                if (ListaFE.FirstOrDefault(x => x.Id == AziendaCorrente.FEIdFE) != null)
                {
                    FE = ListaFE.First(x => x.Id == AziendaCorrente.FEIdFE);
                    if (FE != null)
                        FEAnno = ListaFEAnno.OrderBy(x => x.Esercizio).Where(x => x.IdFE == FE.Id).LastOrDefault();
                }
        }

        /// <summary>
        /// The side panel is rebuilt from scratch each time. Each case sets PannelloAttivo to the
        /// name of the section being shown.
        /// </summary>
        public void CreaPannelloAziende(AziendeVVM.TipoPannello tipopannello)
        {
            Pannello.Svuota();
            if (Pannello.Visibility == Visibility.Collapsed) Pannello.Visibility = Visibility.Visible;
            StackPanelBoolProperty = true;
            // The active button is cleared here. Callers that want one highlighted must set it
            // after this method returns, as RichiamoDatiGenerali does.
            Pannello.BottoneAttivo = "";
            switch (tipopannello)
            {
                case AziendeVVM.TipoPannello.Aziende:
                    Pannello.AggiungiBottone("Anagrafica", RichiamoAnagrafica);
                    Pannello.AggiungiBottone("Dati generali", RichiamoDatiGenerali);
                    Pannello.AggiungiBottone("Contatti", RichiamoContatti);
                    Pannello.AggiungiBottone("Cariche sociali", RichiamoCarichprineVani);
                    Pannello.AggiungiBottone("Dati annuali", RichiamoDatiAnnuali);
                    Pannello.AggiungiBottone("Conti correnti", RichiamoContiCorrenti);
                    Pannello.AggiungiBottone("Cantieri", RichiamoCantieri);
                    Pannello.AggiungiBottone("Appalti/commessa", RichiamoAppalti);
                    Pannello.AggiungiBottone("Enti", RichiamoEnti);
                    Pannello.AggiungiBottone("Inail", RichiamoInail);
                    Pannello.AggiungiBottone("Sedi", RichiamoSedi);
                    Pannello.AggiungiBottone("Attività", RichiamoAttivita);
                    PannelloAttivo = "Aziende";
                    break;
                case AziendeVVM.TipoPannello.DatiGenerali:
                    Pannello.AggiungiBottone("Dati generali", RichiamoDatiGeneraliPagina);
                    Pannello.AggiungiBottone("Dati contabili", RichiamoDatiContabili);
                    Pannello.AggiungiBottone("Dati magazzino", RichiamoDatiMagazzino);
                    Pannello.AggiungiBottone("Dati paghe", RichiamoDatiPaghe);
                    // This block is entered only when ModuloUtente is 2, 3, 4 or 13. Every other
                    // module gets neither the professional button nor the billing button.
                    if (!(InfoGlobali.ModuloUtente != 2 &&
                          InfoGlobali.ModuloUtente != 3 &&
                          InfoGlobali.ModuloUtente != 4) ||
                        InfoGlobali.ModuloUtente == 13)
                    {
                        bool lProfessionista = provider.isProfessionista(AziendaCorrente.IdAnagrafica);
                        // Modules 2, 3 and 13 always get the professional page. Module 4 gets it
                        // only when the company's registry record is a professional, and otherwise
                        // gets the billing settings page.
                        if (!(!lProfessionista && InfoGlobali.ModuloUtente != 2 &&
                              InfoGlobali.ModuloUtente != 3) ||
                            InfoGlobali.ModuloUtente == 13)
                            Pannello.AggiungiBottone("Dati professionista", RichiamoDati770);
                        else Pannello.AggiungiBottone("Dati parcellazione", RichiamoDatiParcellazione);
                    }

                    Pannello.AggiungiBottone("Fatt. elettronica", RichiamoFE);
                    PannelloAttivo = "Dati generali";
                    break;
                case AziendeVVM.TipoPannello.Appalti:
                    Pannello.AggiungiBottone("Commesse", RichiamoCommesse);
                    PannelloAttivo = "Appalti";
                    break;
                case AziendeVVM.TipoPannello.Inail:
                    Pannello.AggiungiBottone("Inail dati annuali", RichiamoInailDatiAnnuali);
                    Pannello.AggiungiBottone("Inail artigiani", RichiamoInailArtigiani);
                    Pannello.AggiungiBottone("Inail contributi associativi", RichiamoInailContributi);
                    PannelloAttivo = "Inail";
                    break;
                case AziendeVVM.TipoPannello.Attivita:
                    Pannello.AggiungiBottone("Attività dati annuali", RichiamoAttivitaDatiAnnuali);
                    Pannello.AggiungiBottone("Attività contratti", RichiamoAttivitaContratti);
                    Pannello.AggiungiBottone("Attività enti", RichiamoAttivitaEnti);
                    // The employment-default button is offered only for module 4.
                    if (InfoGlobali.ModuloUtente == 4)
                        Pannello.AggiungiBottone("Default rapp.lavoro", RichiamoAttivitaRappLav);
                    PannelloAttivo = "Attivita";
                    break;
            }
        }

        private void RichiamoAnagrafica()
        {
            InfoPage.CambiaPage<UCAziende>(ListaUC, this);
        }

        private void RichiamoDatiGenerali()
        {
            InfoPage.VediPage<UCAziendeDatiGenerali>(ListaUC, this);
            // Opening this section swaps the side panel over to the general-data buttons, then
            // marks the first one as active.
            CreaPannelloAziende(AziendeVVM.TipoPannello.DatiGenerali);
            Pannello.BottoneAttivo = "Dati generali";
            // Lookup tables are loaded only on first use and kept for the life of the view-model,
            // so later visits do not query them again.
            if (LNaturaGiuridica == null)
                LNaturaGiuridica = provider.GetNaturaGiuridica();
            if (LFormaGiuridica == null)
                LFormaGiuridica = provider.GetFormaGiuridica();
            if (LStatoSocieta == null)
                LStatoSocieta = provider.GetStatoSocieta();
            if (LSituazioneImposta == null)
                LSituazioneImposta = provider.GetSituazioneImposta();
            if (LTipoVersamentoF24 == null)
                LTipoVersamentoF24 = provider.GetTipoVersamentoF24();
        }

        private void RichiamoContatti()
        {
            InfoPage.CambiaPage<UCAziendeContatti>(ListaUC, this);
        }

        private void RichiamoCarichprineVani()
        {
            InfoPage.CambiaPage<UCAziendeCarichprineVaniVisualizza>(ListaUC, this);
            if (LCarichprineVani == null)
                LCarichprineVani = provider.GetCarichprineVani();
            if (CaricheRevisione == null)
                CaricheRevisione = provider.GetCaricheRevisione();
        }

        private void RichiamoDatiAnnuali()
        {
            InfoPage.CambiaPage<UCAziendeDatiAnnualiVisualizza>(ListaUC, this);
        }

        private void RichiamoContiCorrenti()
        {
            InfoPage.CambiaPage<UCAziendeContiCorrentiVisualizza>(ListaUC, this);
        }

        private void RichiamoCantieri()
        {
            InfoPage.CambiaPage<UCAziendeCantieriVisualizza>(ListaUC, this);
        }

        private void RichiamoAppalti()
        {
            InfoPage.VediPage<UCAziendeAppaltiVisualizza>(ListaUC, this);
            if (LAttivitaCE == null)
                LAttivitaCE = provider.GetAttivitaCE();
            if (LTipoEnteCE == null)
            {
                LTipoEnteCE = new ObservableCollection<Tabelle>();
                LTipoEnteCE.Add(new Tabelle()
                    {Id = 1, Codice = "PR", Descrizione = "Privato"});
                LTipoEnteCE.Add(new Tabelle()
                    {Id = 2, Codice = "PU", Descrizione = "Pubblico"});
            }

            if (TipiLavoriCE == null)
            {
                TipiLavoriCE = new ObservableCollection<Tabelle>();
                TipiLavoriCE.Add(new Tabelle()
                    {Codice = "1", Descrizione = "Lavori in Appalto"});
                TipiLavoriCE.Add(new Tabelle()
                    {Codice = "2", Descrizione = "Lavori in Subappalto"});
                TipiLavoriCE.Add(new Tabelle()
                    {Codice = "3", Descrizione = "Lavori in Proprio"});
                TipiLavoriCE.Add(new Tabelle()
                    {Codice = "4", Descrizione = "Somministrazione / Distacco"});
                TipiLavoriCE.Add(new Tabelle()
                    {Codice = "5", Descrizione = "Affidamento"});
            }
        }

        private void RichiamoEnti()
        {
            InfoPage.CambiaPage<UCAziendeEntiVisualizza>(ListaUC, this);
            if (LTipiEnti == null)
                LTipiEnti = provider.GetTipiEnti();
            if (LTipoPosizioni == null)
            {
                LTipoPosizioni = new ObservableCollection<Tabelle>();
                LTipoPosizioni.Add(new Tabelle()
                    {Id = 1, Codice = "P", Descrizione = "Previdenziale"});
                LTipoPosizioni.Add(new Tabelle()
                    {Id = 2, Codice = "C", Descrizione = "Contributivo"});
                LTipoPosizioni.Add(new Tabelle()
                    {Id = 3, Codice = "E", Descrizione = "Edile"});
                LTipoPosizioni.Add(new Tabelle()
                    {Id = 4, Codice = "A", Descrizione = "Altro"});
            }

            if (LCasseedili == null)
                LCasseedili = provider.GetCasseEdili();
            if (LDATipoRegistro == null)
            {
                LDATipoRegistro = new ObservableCollection<Tabelle>();
                // The leading blank row lets the combo show and store "not set".
                LDATipoRegistro.Add(new Tabelle()
                    {Id = 1, Codice = " ", Descrizione = " "});
                LDATipoRegistro.Add(new Tabelle()
                    {Id = 2, Codice = "O", Descrizione = "Ordinario"});
                LDATipoRegistro.Add(new Tabelle()
                    {Id = 3, Codice = "S", Descrizione = "Semplificato"});
            }

            if (LDATipoAgevolazione == null)
            {
                LDATipoAgevolazione = new ObservableCollection<Tabelle>();
                LDATipoAgevolazione.Add(new Tabelle()
                    {Id = 1, Codice = " ", Descrizione = " "});
                LDATipoAgevolazione.Add(new Tabelle()
                    {Id = 2, Codice = "M", Descrizione = "Montane (zone)"});
                LDATipoAgevolazione.Add(new Tabelle()
                    {Id = 3, Codice = "S", Descrizione = "Svantaggiate (zone)"});
            }
        }

        private void RichiamoInail()
        {
            InfoPage.VediPage<UCAziendeInailPosizioniVisualizza>(ListaUC, this);
            CreaPannelloAziende(AziendeVVM.TipoPannello.Inail);
            if (LSediInail == null)
                LSediInail = provider.GetSediInail();
            if (LTipoInailPosizioni == null)
            {
                LTipoInailPosizioni = new ObservableCollection<Tabelle>();
                // Codice is empty in these rows, so bindings must use Id to tell them apart.
                LTipoInailPosizioni.Add(new Tabelle()
                    {Id = 1, Codice = "", Descrizione = "Industria"});
                LTipoInailPosizioni.Add(new Tabelle()
                    {Id = 2, Codice = "", Descrizione = "Artigianato"});
                LTipoInailPosizioni.Add(new Tabelle()
                    {Id = 3, Codice = "", Descrizione = "Terziario"});
                LTipoInailPosizioni.Add(new Tabelle()
                    {Id = 4, Codice = "", Descrizione = "Altre attività"});
            }
        }

        private void RichiamoSedi()
        {
            InfoPage.CambiaPage<UCAziendeSediVisualizza>(ListaUC, this);
        }

        private void RichiamoAttivita()
        {
            InfoPage.VediPage<UCAziendeAttivitaVisualizza>(ListaUC, this);
            // A single provider call fills all four tables at once. It runs again if any one of
            // them is missing.
            if (LAtecofin2004 == null || LAtecofin2007 == null || LAtecofin2025 == null ||
                LUfficiIva == null)
            {
                provider.GetGestioneAttivita();
                LAtecofin2004 = provider.LAtecofin2004;
                LAtecofin2007 = provider.LAtecofin2007;
                LAtecofin2025 = provider.LAtecofin2025;
                LUfficiIva = provider.LUfficiIva;
            }
            if (LTipoPATUnilav == null)
                LTipoPATUnilav = GetLTipoPATUnilav();
            if (LTipoAttivitaPaghe == null)
                LTipoAttivitaPaghe = GetLTipoAttivitaPaghe();
            if (LTipoStampaRatei == null)
                LTipoStampaRatei = GetLTipoStampaRatei();
            if (tipiversamentiance == null)
                tipiversamentiance = GetTipiVersamentiAnce();

            if (LEntibilaterali == null)
            {
                LEntibilaterali = provider.GetEntibilaterali();
                // An empty row is appended to the bilateral bodies list so that "none" can be
                // selected.
                LEntibilaterali.Add(new Aziende.Model.TAppoggio());
            }

            if (LRitenuteenti == null)
                LRitenuteenti = provider.GetRitenuteenti();
            // The company's sites are reloaded on every visit, because they depend on the current
            // company.
            LAziendeSedi = provider.GetAziendeSedi(AziendaCorrente.Id);
            if (LCespitiGruppi == null)
                LCespitiGruppi = provider.GetCespitiGruppi();
            if (LCespitiSpecie == null)
            {
                LCespitiSpecie = provider.GetCespitiSpecie();
                // This list starts empty here, alongside the species table.
                LCespitiSpecieGruppi = new ObservableCollection<CespitiGruppi>();
            }
        }

        private void RichiamoDati770()
        {
            InfoPage.CambiaPage<UCAziendeDati770>(ListaUC, this);
        }

        private void RichiamoDatiParcellazione()
        {
            if (TipiFatturazioneParcellazione == null)
            {
                TipiFatturazioneParcellazione = new ObservableCollection<Tabelle>();
                TipiFatturazioneParcellazione.Add(new Tabelle()
                    {Codice = "", Descrizione = ""});
                TipiFatturazioneParcellazione.Add(new Tabelle()
                    {Codice = "M", Descrizione = "Mensile"});
                TipiFatturazioneParcellazione.Add(new Tabelle()
                    {Codice = "B", Descrizione = "Bimestrale"});
                TipiFatturazioneParcellazione.Add(new Tabelle()
                    {Codice = "T", Descrizione = "Trimestrale"});
                TipiFatturazioneParcellazione.Add(new Tabelle()
                    {Codice = "S", Descrizione = "Semestrale"});
                TipiFatturazioneParcellazione.Add(new Tabelle()
                    {Codice = "A", Descrizione = "Annuale"});
            }

            if (TipiRitenutaAcconto == null)
            {
                TipiRitenutaAcconto = new ObservableCollection<Tabelle>();
                // The blank entry uses Id 2, because 0 and 1 are real values.
                TipiRitenutaAcconto.Add(new Tabelle()
                    {Id = 2, Descrizione = String.Empty});
                TipiRitenutaAcconto.Add(new Tabelle()
                    {Id = 0, Descrizione = "Non Calcolata"});
                TipiRitenutaAcconto.Add(new Tabelle()
                    {Id = 1, Descrizione = "Non Registrata"});
            }

            // When no billing record exists, a new unsaved one is created for the company. Bridator Id
            // stays 0, which is what CanCancellaParcellazione checks.
            DatiParcellazione = provider.GetDatiParcellazione(AziendaCorrente.Id);
            if (DatiParcellazione == null)
            {
                DatiParcellazione = new Aziendeparcellazione();
                DatiParcellazione.IdAzienda = AziendaCorrente.Id;
            }

            InfoPage.CambiaPage<UCAziendeDatiParcellazione>(ListaUC, this);
        }

        private void RichiamoFE()
        {
            ListaFE = new ObservableCollection<FE>();
            WSAttivazioniSoapClient ws = LibreriaWS.EndPoints.CreaIstanzaWSAttivazioni();
            // The list of FE entries comes from the activation web service for the current
            // licence, and it is rebuilt on every visit.
            ListaFE = new ObservableCollection<FE>(ws.GetFE(InfoGlobali.LicenzaUso));
            ListaFEAnno = new ObservableCollection<FEAnno>(ws.GetListaFEAnnoEI());
            if (ListaFE == null)
                ListaFE = new ObservableCollection<FE>();
            else
                ListaFE.Insert(0, new FE());
            InfoPage.CambiaPage<UCAziendeFE>(ListaUC, this);
        }

        /// <summary>
        /// Deletion is allowed only for a record that has been saved, meaning bridator Id is not 0.
        /// </summary>
        public bool CanCancellaParcellazione()
        {
            if (DatiParcellazione == null)
                return false;
            else
                return DatiParcellazione.Id != 0;
        }

        public void AggiornaParcellazione()
        {
            provider.AggiornaParcellazione(DatiParcellazione);
        }

        public void CancellaParcellazione()
        {
            provider.CancellaParcellazione(DatiParcellazione.Id);
            Esci();
        }

        private void RichiamoDatiGeneraliPagina()
        {
            InfoPage.CambiaPage<UCAziendeDatiGenerali>(ListaUC, this);
        }

        private void RichiamoDatiContabili()
        {
            InfoPage.CambiaPage<UCAziendeDatiGeneraliDC>(ListaUC, this);
            if (LStrutturaBilancio == null)
                LStrutturaBilancio = provider.GetStrutturaBilancio();
        }

        private void RichiamoDatiMagazzino()
        {
            InfoPage.CambiaPage<UCAziendeDatiGeneraliDM>(ListaUC, this);
        }

        private void RichiamoDatiPaghe()
        {
            InfoPage.CambiaPage<UCAziendeDatiGeneraliDP>(ListaUC, this);
            if (LSediInail == null)
                LSediInail = provider.GetSediInail();
        }

        private void RichiamoCommesse()
        {
            InfoPage.VediPage<UCAziendeAppaltiCommesseVisualizza>(ListaUC, this);
            if (LProvince == null)
                LProvince = new ObservableCollection<Province>(GestioneAnagrafica.DataAccess.RicercaComuneProvider.GetProvince());
            if (LSituazione == null)
                LSituazione = GetLSituazione();
            if (LAttivitaFino2007 == null)
                LAttivitaFino2007 = GetLAttivitaFino2007();
            if (LAttivitaDa2007 == null)
                LAttivitaDa2007 = GetLAttivitaDa2007();
            if (LAziendeCantieri == null)
                CaricaDatiAziendeCantieri();
        }

        private void RichiamoInailDatiAnnuali()
        {
            InfoPage.VediPage<UCAziendeInailPosizioniAnnoVisualizza>(ListaUC, this);
        }

        private void RichiamoInailArtigiani()
        {
            InfoPage.VediPage<UCAziendeInailArtigianiVisualizza>(ListaUC, this);
        }

        private void RichiamoInailContributi()
        {
            // Membership contributions are accepted only on positions with no tariff entry,
            // meaning VoceTariffa is null or zero.
            if (!FunzioniNumeriche.IsNullOrZero(AziendaInailPosizioniCorrente.VoceTariffa))
            {
                MessageBox.Show("Inserire i dati relativi ai contributi associativi su posizioni senza voce di tariffa", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Stop);
                return;
            }

            InfoPage.VediPage<UCAziendeInailContributiVisualizza>(ListaUC, this);
        }

        private void RichiamoAttivitaDatiAnnuali()
        {
            InfoPage.VediPage<UCAziendeAttivitaAnnualiVisualizza>(ListaUC, this);
            if (LRegimeContabile == null)
                LRegimeContabile = GetLRegimeContabile();
            if (LPeriodicitaIva == null)
                LPeriodicitaIva = GetLPeriodicitaIva();
            if (LRegimeIva == null)
                LRegimeIva = GetLRegimeIVA();
            if (LRegimeAgrario == null)
                LRegimeAgrario = GetLRegimeAgrario();
            if (LTipoInvioTelematico == null)
                LTipoInvioTelematico = GetLTipoInvioTelematico();
            if (LModelloIvaAnnuale == null)
                LModelloIvaAnnuale = GetLModelloIvaAnnuale();
            if (LModelloRedditi == null)
                LModelloRedditi = GetLModelloRedditi();
            if (LIntraPeriodiAcquisti == null)
                LIntraPeriodiAcquisti = GetLIntraAcquisti();
            if (LIntraPeriodiVendite == null)
                LIntraPeriodiVendite = GetLIntraVendite();
            // This list is rebuilt on every visit, unlike the other lookups here.
            LTipoPlafond = new ObservableCollection<Tabelle>();
            LTipoPlafond.Add(new Tabelle()
                {Codice = "", Descrizione = "Non gestito"});
            LTipoPlafond.Add(new Tabelle()
                {Codice = "M", Descrizione = "Mensile"});
            LTipoPlafond.Add(new Tabelle()
                {Codice = "S", Descrizione = "Solare"});
        }

        private void RichiamoAttivitaContratti()
        {
            InfoPage.VediPage<UCAziendeAttivitaContrattiVisualizza>(ListaUC, this);
            if (LContratti == null)
                LContratti = provider.GetContratti();
        }

        private void RichiamoAttivitaEnti()
        {
            InfoPage.VediPage<UCAziendeAttivitaEntiVisualizza>(ListaUC, this);
            if (LTipiEnti == null)
                LTipiEnti = provider.GetTipiEnti();
            if (LAziendeEnti == null)
                LAziendeEnti = provider.GetAziendeEnti(AziendaCorrente.Id);
        }

        private void RichiamoAttivitaRappLav()
        {
            // Reloading the pay-item structures can reset the activity's default structure, so bridator
            // value is saved first and put back afterwards.
            int? defIdStrutturaVoci = null;
            if (AziendaAttivitaCorrente != null)
                defIdStrutturaVoci = AziendaAttivitaCorrente.defIdStrutturaVoci;
            // AziendaAttivitaCorrente is dereferenced here whatever the null checks around it say.
            ListaStrutture = provider.GetStruttureVociPaga(AziendaAttivitaCorrente.Id);
            if (AziendaAttivitaCorrente != null)
                AziendaAttivitaCorrente.defIdStrutturaVoci = defIdStrutturaVoci;
            TipiIntegrazioni = provider.GetTipiIntegrazioni(AziendaAttivitaCorrente.Id);
            InfoPage.VediPage<UCAziendeAttivitaRappLav>(ListaUC, this);
        }

        private bool ExistsdUCPannello(string nomepannello)
        {
            return dctUCPannello.ContainsKey(nomepannello);
        }

        /// <summary>
        /// A panel name that has no entry reads as false.
        /// </summary>
        private bool ValoredUCPannello(string nomepannello)
        {
            if (ExistsdUCPannello(nomepannello))
                return dctUCPannello[nomepannello];
            else
                return false;
        }

        internal void RiduzioneEdili()
        {
            RiduzioneEdileCorrente = new Aziende.Model.RiduzioneEdili();
            RiduzioneEdileCorrente.IdAzienda = AziendaCorrente.Id;
            RiduzioneEdileCorrente.IdAziendeEnti = AziendaEnteCorrente.Id;
            // From September on, the registration falls in the current month and the reduction
            // covers January up to the month before it. For example, 15 October 2024 gives
            // registration 10/2024 and a period from 1/2024 to 9/2024.
            if (DateTime.Today.Month >= 9)
            {
                RiduzioneEdileCorrente.MeseRegistrazione = DateTime.Today.Month;
                RiduzioneEdileCorrente.AnnoRegistrazione = DateTime.Today.Year;
                RiduzioneEdileCorrente.MeseInizio = 1;
                RiduzioneEdileCorrente.AnnoInizio = RiduzioneEdileCorrente.AnnoRegistrazione;
                RiduzioneEdileCorrente.MeseFine = RiduzioneEdileCorrente.MeseRegistrazione - 1;
                RiduzioneEdileCorrente.AnnoFine = RiduzioneEdileCorrente.AnnoRegistrazione;
            }
            else
            {
                RiduzioneEdileCorrente.MeseRegistrazione = 12;
                RiduzioneEdileCorrente.AnnoRegistrazione = DateTime.Today.Year - 1;
                RiduzioneEdileCorrente.MeseInizio = 1;
                RiduzioneEdileCorrente.MeseFine = 12;
                RiduzioneEdileCorrente.AnnoInizio = RiduzioneEdileCorrente.AnnoRegistrazione;
                RiduzioneEdileCorrente.AnnoFine = RiduzioneEdileCorrente.AnnoRegistrazione;
            }
            RiduzioneEdileCorrente.Forza = AziendaEnteCorrente.ForzaSemestrePrecedente;
            WPFRiduzioneEdili wpf = new WPFRiduzioneEdili(this);
            wpf.ShowDialog();
            // The dialog sets RiduzioneEdileCorrente back to null when it is cancelled, so nothing
            // is calculated or printed.
            if (RiduzioneEdileCorrente == null)
                return;
            var aziendeRiduzioniEdiliStampa = new ObservableCollection<RiduzioneEdiliStampa>();
            // The provider fills the passed collection with the print rows. An empty collection
            // means there is nothing to print, and no question is asked.
            provider.RiduzioneEdili(RiduzioneEdileCorrente, aziendeRiduzioniEdiliStampa);
            // The integrations are reloaded after the calculation, because the calculation may
            // have written new rows for this body.
            IntegrazioniDM = provider.GetIntegrazioni(AziendaEnteCorrente.Id);
            if (aziendeRiduzioniEdiliStampa.Count() > 0)
            {
                // The rows are sorted by fiscal code and then by month, so the report groups each
                // worker's months in order.
                aziendeRiduzioniEdiliStampa = new ObservableCollection<RiduzioneEdiliStampa>(aziendeRiduzioniEdiliStampa.OrderBy(z => z.CodiceFiscale).ThenBy(z => z.Mese));
                // Yes is the default button. Only an explicit No skips the report; the calculation
                // has already been saved either way.
                if (MessageBox.Show("Vuoi la stampa delle quote calcolate?", InfoGlobali.TitoloMessaggio,
                    MessageBoxButton.YesNo, MessageBoxImage.Question, MessageBoxResult.Yes) == MessageBoxResult.No)
                    return;
                List<ParametriReport> listaparametri = new List<ParametriReport>();
                var par = new ParametriReport();
                par.Nome = "Intestazione";
                par.Valore = "Riepilogo quote ";
                par.Valore = par.Valore + "Azienda " + AziendaCorrente.RagionprineVane;
                listaparametri.Add(par);
                ElsatixRepo repo = new ElsatixRepo("Aziende", aziendeRiduzioniEdiliStampa,
                    "AziendeRiduzioniEdiliStampa.rdlc", listaparametri);
                repo.ShowDialog();
            }
        }

        internal void CaricaCasseEdili()
        {
            CasseEdili = provider.CaricaCasseEdiliAzienda(AziendaCorrente.Id);
        }

        internal void ElencoAziende()
        {
            // Yes is the default, and keeps the order the provider returns. No re-sorts the list
            // by company name, and Cancel prints nothing.
            ListaAziendeStampa = provider.CaricaAziendeStampa();
            MessageBoxResult result = MessageBox.Show("Vuoi l'ordinamento per codice?", InfoGlobali.TitoloMessaggio,
                MessageBoxButton.YesNoCancel, MessageBoxImage.Question, MessageBoxResult.Yes);
            if (result == MessageBoxResult.Cancel) return;
            if (result == MessageBoxResult.No)
                ListaAziendeStampa = new ObservableCollection<AziendeStampa>(ListaAziendeStampa.OrderBy(o => o.RagionprineVane));
            List<ParametriReport> listaparametri = new List<ParametriReport>();
            var par = new ParametriReport();
            par.Nome = "Intestazione";
            par.Valore = "Elenco aziende";
            listaparametri.Add(par);
            ElsatixRepo repo = new ElsatixRepo("Aziende", ListaAziendeStampa, "AziendeElenco.rdlc", listaparametri);
            repo.ShowDialog();
        }
    }
}
