using System.Collections.ObjectModel;
using System.Linq;
using System.Windows;

using System.ComponentModel;


using System.Xml.Serialization;

using System.Windows.Controls;

using Controlli;
using LibreriaMagazzino.Archivi;

using Microsoft.Win32;


using AcquisizioneFrontOffice.Model;


using LibreriaHotel;

using AcquisizioneFrontOffice.UserControls;

using LibreriaContabilita.Model;

namespace AcquisizioneFrontOffice.VVModel
{
    public partial class AcquisizioneFrontOfficeVVM : INotifyPropertyChanged
    {

        //******************************
        // Funzioni per prima nota
        //******************************

        private void PNTestata()
        {

            // Aggancia la causale Contabile
            CausaleCorrente = new LibreriaContabilita.Model.Causalicontabili();

            // First throws if no reason matches the export's code, stopping the header before any
            // number is taken.
            CausaleCorrente = ListaCausaliContabili.First(x => x.Codice == EsportaCorrente.CausaleContabile);

            // The account model is read for the company's balance structure, so the same reason
            // can yield different accounts per structure.
            ModelloCorrente = LibreriaContabilita.DataAccess.ArchiviProvider.LeggiModelloCausale(CausaleCorrente.IdModellicontabili, AziendaCorrente.StrutturaBilancio);
            // Each model part takes bridator first line of that type; a missing one stays null, so
            // later use must check it, as the IC branch does with ModelloPA.
            ModelloPA = ModelloCorrente.ListaConti.FirstOrDefault(x => x.TipoRigo == "PA" && x.Rigo == 1);
            ModelloCP = ModelloCorrente.ListaConti.FirstOrDefault(x => x.TipoRigo == "CP" && x.Rigo == 1);
            ModelloAC = ModelloCorrente.ListaConti.FirstOrDefault(x => x.TipoRigo == "AC" && x.Rigo == 1);
            ModelloIV = ModelloCorrente.ListaConti.FirstOrDefault(x => x.TipoRigo == "IV" && x.Rigo == 1);
            // For deposit documents the second line of the model is taken whatever bridator line type;
            // for the others only an "AC" second line counts.
            if (EsportaCorrente.TipoDocumento == "CP")
                ModelloCaparra = ModelloCorrente.ListaConti.FirstOrDefault(x => x.Rigo == 2);
            else
                ModelloCaparra = ModelloCorrente.ListaConti.FirstOrDefault(x => x.TipoRigo == "AC" && x.Rigo == 2);


            // A fresh entry with empty account and VAT lists is built on every call, so lines from
            // the previous document never carry over.
            PrimaNotaCorrente = new LibreriaContabilita.Model.Primanota();

            PrimaNotaCorrente.ListaConti = new ObservableCollection<LibreriaContabilita.Model.Primanotaconti>();
            PrimaNotaCorrente.ListaIva = new ObservableCollection<LibreriaContabilita.Model.Primanotaiva>();
            // Azienda e attività
            PrimaNotaCorrente.IdAzienda = Libreria.InfoGlobali.IdAziendaCorrente.Value;
            PrimaNotaCorrente.IdAttivita = AttivitaCorrente.Id;
            // Esercizio e data
            PrimaNotaCorrente.Esercizio = EsportaCorrente.DataDocumento.Year;
            PrimaNotaCorrente.DataRegistrazione = EsportaCorrente.DataDocumento;
            // Numerazione
            PrimaNotaCorrente.NumeroRegistrazione = Libreria.Varie.GetNumerazione("PN", AziendaCorrente.Codice, AttivitaCorrente.Codice,
                                                                                        EsportaCorrente.DataDocumento.Year, 0, "", true);
            // Causale e documento
            PrimaNotaCorrente.IdCausaleContabile = CausaleCorrente.Id;
            PrimaNotaCorrente.DataDocumento = EsportaCorrente.DataDocumento;
            PrimaNotaCorrente.NumeroDocumento = EsportaCorrente.NumeroDocumento;
            // Iva e registro IVA (da manuale, solo se il registro IVA è attivo)
            if (!string.IsNullOrEmpty(ModelloCorrente.RegistroIVA))
            {
                string zz = string.Empty;
                // Only "V" and "C" registers map to a numbering key; any other non-empty value
                // leaves zz empty and still asks for a number with it.
                switch (ModelloCorrente.RegistroIVA)
                {
                    case "V":
                        zz = "PROTV";
                        break;
                    case "C":
                        zz = "PROTC";
                        break;
                }
                // The VAT protocol is numbered per company, activity, registration year and VAT
                // section of the reason; SezionaleIVA must have a value here, or .Value throws.
                PrimaNotaCorrente.ProtocolloIva = Libreria.Varie.GetNumerazione(zz, AziendaCorrente.Codice, AttivitaCorrente.Codice,
                                                                                      PrimaNotaCorrente.DataRegistrazione.Year, 
                                                                                      CausaleCorrente.SezionaleIVA.Value, "", true);
                PrimaNotaCorrente.CodicePagamento = CliforCorrente.CondizionePagamento;
                PrimaNotaCorrente.DataCompetenza = PrimaNotaCorrente.DataRegistrazione;
                // When the reason's VAT competence is "T", the competence date comes from
                // DataCompetenza() instead of the registration date; otherwise the two stay equal.
                if (!string.IsNullOrEmpty(ModelloCorrente.RegistroIVA) && CausaleCorrente.CompetenzaIVA == "T")
                    PrimaNotaCorrente.DataCompetenza = DataCompetenza();
                PrimaNotaCorrente.DataRegistroIva = PrimaNotaCorrente.DataRegistrazione;
            }
            if (EsportaCorrente.TipoDocumento == "IC")
            {
                // Inserimento di costi/ricavi a imponibile: la contropartita è l'argomento
                if (ModelloPA != null)
                {
                    PrimaNotaCorrente.TipoContropartita = ModelloPA.TipoConto;
                    PrimaNotaCorrente.Contropartita = ModelloPA.IdScheda;
                }
            }
            else
            {
                //Quando movimentato su un conto speciale deve inserire necessariamente l'intestatario
                //nella riga di testata.... altrimenti manda in errore.
                //WORKAROUND: intestazione sempre con cliente....
                PrimaNotaCorrente.TipoContropartita = "C";
                // Every non-IC document is headed to the current customer, since a special account
                // line needs a holder in the header.
                PrimaNotaCorrente.Contropartita = CliforCorrente.Id;
            }


            // Entries for multiple deposit receipts, public services and deposits have no
            // counterpart in the header; this clears whatever the IC/customer branch above set, so
            // it must stay after it.
            if ((EsportaCorrente.TipoDocumento == "RF" && EsportaCorrente.swRFSingole != true) || // Ricevute deposito multiple
                EsportaCorrente.TipoDocumento == "IS" || // Servizi pubblici
                EsportaCorrente.TipoDocumento == "CP")        // Caparre
            {
                // Per documenti multipli si mette N/A e manca l'intestazione nei conti
                PrimaNotaCorrente.TipoContropartita = string.Empty;
                PrimaNotaCorrente.Contropartita = null;
            }

            // Descrizione
            PrimaNotaCorrente.DescrizioneRegistrazione =
                                            LibreriaContabilita.MovimentiContabili.CalcoloDescrizione(PrimaNotaCorrente,
                                                                    string.Empty, PrimaNotaCorrente.DescrizioneRegistrazione,
                                                                    CausaleCorrente.DescrizioneAggiuntivaTipo,
                                                                    CausaleCorrente.DescrizioneAggiuntivaDescrizione,
                                                                    CausaleCorrente.DescrizioneAggiuntivaDescr1,
                                                                    CausaleCorrente.DescrizioneAggiuntivaTipo1,
                                                                    CausaleCorrente.DescrizioneAggiuntivaDescr2,
                                                                    CausaleCorrente.DescrizioneAggiuntivaTipo2);

            // Inizializzazione di eventuali valori che adesso il programma non gestisce
            PrimaNotaCorrente.ImportoReverseCee = 0;
            // Un vecchio bug è stato risolto inizializzando il totale registrazione per la fattura cumulativa
            // Calcola prima registrazione
            PrimaNotaCorrente.TotaleRegistrazione = EsportaCorrente.TotaleDocumento;  // Altrimenti la simulazione va in errore

            LibreriaContabilita.MovimentiContabili.AggiornaPN(PrimaNotaCorrente);
        }

    }



}
