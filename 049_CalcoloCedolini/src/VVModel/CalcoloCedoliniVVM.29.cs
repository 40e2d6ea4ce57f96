using System;
using System.Collections.Generic;
using System.Collections.ObjectModel;
using System.ComponentModel;
using System.Linq;
using System.Windows;
using GestioneAnagrafica.Model;
using CalcoloCedolini.Model;
using Presenze.Model;
using Microsoft.Win32;
using Libreria;
using System.Windows.Controls;
using LibreriaPaghe;
using CalcoloCedolini.DataAccess;
using System.Security.Cryptography;
using Main;

#pragma warning disable CS8602
#pragma warning disable CS8321

namespace CalcoloCedolini.VVModel
{
    public partial class CalcoloCedoliniVVM : INotifyPropertyChanged
    {
        private int numerorighi { get; set; }
        private int numeropagina { get; set; }

        private bool DipendenteInTRIE()
        {
            bool TRIE = false;
            if (Varie.IncentivoCompreso(DipendenteCorrente.RapportoLavoro.IncentivoTipo))
                TRIE = DipendenteInTRIEMese(DipendenteCorrente.RapportoLavoro.IncentivoDecorrenza, DipendenteCorrente.RapportoLavoro.IncentivoScadenza);
            // The second incentive slot is checked only when the first did not already make the
            // month count.
            if (!TRIE)
            {
                if (Varie.IncentivoCompreso(DipendenteCorrente.RapportoLavoro.IncentivoTipo2))
                    TRIE = DipendenteInTRIEMese(DipendenteCorrente.RapportoLavoro.IncentivoDecorrenza2, DipendenteCorrente.RapportoLavoro.IncentivoScadenza2);
            }
            if (TRIE)
            {
                // Only when no incentive slot holds OCGI, D394 or IRST can the Unilav type A.02.00
                // or A.02.01 cancel an otherwise active incentive.
                if (!(DipendenteCorrente.RapportoLavoro.IncentivoTipo == "OCGI" ||
                    DipendenteCorrente.RapportoLavoro.IncentivoTipo == "D394" ||
                    DipendenteCorrente.RapportoLavoro.IncentivoTipo == "IRST" ||
                    DipendenteCorrente.RapportoLavoro.IncentivoTipo2 == "OCGI" ||
                    DipendenteCorrente.RapportoLavoro.IncentivoTipo2 == "D394" ||
                    DipendenteCorrente.RapportoLavoro.IncentivoTipo2 == "IRST"))
                {
                    if (DipendenteCorrente.Rapportolavorovarianti.TipologiaUnilav == "A.02.00")
                        TRIE = false;
                    if (DipendenteCorrente.Rapportolavorovarianti.TipologiaUnilav == "A.02.01")
                        TRIE = false;
                }
            }

            return TRIE;
        }

        private bool DipendenteInACAS()
        {
            bool inaca = false;
            int ateco = 0;
            if (AttivitaCorrente.Atecofin2025 != null)
                int.TryParse(AttivitaCorrente.Atecofin2025, out ateco);
            // Relief applies from October 2020 through December 2029.
            if ((AnnoCorrente >= 2021 && AnnoCorrente <= 2029) || (AnnoCorrente == 2020 && MeseCorrente >= 10))
            {
                // Excluded: payroll types P, D, T and O, a non-zero DACida, no province of the
                // registered office, any exclusion flag, contributive irregularity and INAIL
                // indicator 0002.
                if (AttivitaCorrente.TipoPaghe != "P" && AttivitaCorrente.TipoPaghe != "D" && AttivitaCorrente.TipoPaghe != "T" && AttivitaCorrente.TipoPaghe != "O"
                    && Libreria.FunzioniNumeriche.IsNullOrZero<int?>(DipendenteCorrente.EntePrevidenziale.DACida) && !FunzioniNumeriche.IsNullOrZero<int?>(AttivitaCorrente.ProvinciaSede)
                    && DipendenteCorrente.RapportoLavoro.swEsclusioneDecontribuzioneSUD != true && AziendaCorrente.IrregolaritaContributiva != true
                    && AttivitaCorrente.InailIndicPat != "0002" && AziendaCorrente.swEsclusioneDecontribuzioneSUD != true
                    && (AnnoCorrente >= 2025 || !(ateco >= 640000 && ateco <= 669999)))
                {
                    Province ptemp = GestioneAnagrafica.DataAccess.RicercaComuneProvider.ListaProvince.FirstOrDefault(x => x.Id == AttivitaCorrente.ProvinciaSede);
                    // A province id with no match in the province list leaves the relief off.
                    if (ptemp != null)
                    {
                        switch (ptemp.IdRegione)
                        {
                            case 1: //Abbruzzo
                            case 2: //Campania
                            case 4: //Puglia
                            case 5: //Sicilia
                            case 12: //Molise
                            case 14: //Basilicata
                            case 15: //Calabria
                            case 16: //Sardegna
                                inaca = true;
                                break;
                        }
                    }
                }
                // Runs even when the first block set inaca to true: an active no-south incentive
                // in the month switches the relief back off.
                if (Varie.IncentivoNoSud(DipendenteCorrente.RapportoLavoro.IncentivoTipo))
                {
                    if (FunzioniNumeriche.IsNullOrZero<DateTime?>(DipendenteCorrente.RapportoLavoro.DataTrasformazioneTI) // decorrenza ADI successiva a quella di Trasformazione
                        || (!FunzioniNumeriche.IsNullOrZero<DateTime?>(DipendenteCorrente.RapportoLavoro.DataTrasformazioneTI)
                        && DipendenteCorrente.Rapportolavorovarianti.Decorrenza >= DipendenteCorrente.RapportoLavoro.DataTrasformazioneTI))
                    {
                        if (DipendenteInTRIEMese(DipendenteCorrente.RapportoLavoro.IncentivoDecorrenza, DipendenteCorrente.RapportoLavoro.IncentivoScadenza))
                            inaca = false; // se mai ADI trasformato in TIND nel mese non vale sgravio CDS
                    }
                }
                if (Varie.IncentivoNoSud(DipendenteCorrente.RapportoLavoro.IncentivoTipo2))
                {
                    if (FunzioniNumeriche.IsNullOrZero<DateTime?>(DipendenteCorrente.RapportoLavoro.DataTrasformazioneTI) // decorrenza ADI successiva a quella di Trasformazione
                        || (!FunzioniNumeriche.IsNullOrZero<DateTime?>(DipendenteCorrente.RapportoLavoro.DataTrasformazioneTI)
                        && DipendenteCorrente.Rapportolavorovarianti.Decorrenza >= DipendenteCorrente.RapportoLavoro.DataTrasformazioneTI))
                    {
                        if (DipendenteInTRIEMese(DipendenteCorrente.RapportoLavoro.IncentivoDecorrenza2, DipendenteCorrente.RapportoLavoro.IncentivoScadenza2))
                            inaca = false; // se mai ADI trasformato in TIND nel mese non vale sgravio CDS
                    }
                }
            }
            return inaca;
        }

        private int MeseScadenzaIncentivo(int? mesescadenza)
        {
            int scadenza = 0;
            if (mesescadenza != null) // convertiamo mmaa in aamm con giorno da scartare sul parametro
            {
                // Pads to six digits so a month below 10 keeps bridator leading zero: 32024 becomes
                // "032024" and then 202403.
                string tempvalore = mesescadenza.Value.ToString("000000");
                scadenza = System.Convert.ToInt32(tempvalore.Substring(2, 4) + tempvalore.Substring(0, 2));
            }
            return scadenza;
        }

        private bool DipendenteInTRIEMese(int? incentivoDecorrenza, int? incentivoScadenza)
        {
            bool TRIE = false;
            // attenzione esiste un anomalia sul incentivoscadenza che puo venire settato con 2999 quindi il ritorno sarebbe aaMM anziche MMaa
            string tempvalore = incentivoDecorrenza.Value.ToString("000000");
            // Stored values are MMYYYY; reordering the six-digit string gives YYYYMM so they
            // compare with the current period. Example: 032024 becomes 202403.
            var decorrenza = System.Convert.ToInt32(tempvalore.Substring(2, 4) + tempvalore.Substring(0, 2));
            tempvalore = incentivoScadenza.Value.ToString("000000");
            var scadenza = System.Convert.ToInt32(tempvalore.Substring(2, 4) + tempvalore.Substring(0, 2));
            // Current period as YYYYMM, e.g. year 2024 month 3 gives 202403; the range check
            // includes both the start and end months.
            var periodo = AnnoCorrente * 100 + MeseCorrente;
            if (periodo >= decorrenza && periodo <= scadenza)
                TRIE = true;

            return TRIE;
        }

        private void AggiungiVoceCorpoAutomatica(string tipo, int? codice, decimal? datobase, decimal? moltiplicatore)
        {
            AggiungiVoceCorpoAutomatica(VoceAutomatica(tipo, codice), datobase, moltiplicatore, null, null);
        }

        private void AggiungiVoceCorpoAutomatica(string tipo, int? codice, decimal? datobase, decimal? moltiplicatore, decimal? prodotto)
        {
            AggiungiVoceCorpoAutomatica(VoceAutomatica(tipo, codice), datobase, moltiplicatore, prodotto, null);
        }

        private void AggiungiVoceCorpoAutomatica(string tipo, int? codice, decimal? datobase, decimal? moltiplicatore, decimal? prodotto, decimal? residuo)
        {
            AggiungiVoceCorpoAutomatica(VoceAutomatica(tipo, codice), datobase, moltiplicatore, prodotto, residuo);
        }

        private void AggiungiVoceCorpoAutomatica(Vocipaga voce, decimal? datobase, decimal? moltiplicatore)
        {
            AggiungiVoceCorpoAutomatica(voce, datobase, moltiplicatore, null, null);
        }

        private void AggiungiVoceCorpoAutomatica(Vocipaga voce, decimal? datobase, decimal? moltiplicatore, decimal? prodotto)
        {
            AggiungiVoceCorpoAutomatica(voce, datobase, moltiplicatore, prodotto, null);
        }

        /// <summary>
        /// A null item only shows a message and adds nothing, so the payslip stays without that
        /// line.
        /// </summary>
        private void AggiungiVoceCorpoAutomatica(Vocipaga voce, decimal? datobase, decimal? moltiplicatore, decimal? prodotto, decimal? residuo)
        {
            if (voce == null)
            {
                MessageBox.Show("Manca voce automatica");
            }
            else
            {
                Cedolinicorpo ced = null;

                ced = new Cedolinicorpo();
                ced.Tipo = "A";
                ced.Voce = voce;
                ced.IdVoce = ced.Voce.Id;
                ced.DatoBase = datobase;
                ced.Moltiplicatore = moltiplicatore;
                ced.ResiduoRateo = residuo;
                // An explicit product wins. Otherwise base times multiplier rounded to 2 decimals
                // (e.g. 12.345 × 2 = 24.69), or the base alone when there is no multiplier.
                if (prodotto != null)
                {
                    ced.Prodotto = prodotto;
                }
                else
                {
                    if (moltiplicatore != null)
                        ced.Prodotto = Math.Round((decimal)(ced.DatoBase * ced.Moltiplicatore), 2);
                    else
                        ced.Prodotto = ced.DatoBase;
                }
                CedolinoCorrente.Vocicorpo.Add(ced);
            }
        }

        /// <summary>
        /// Null codice returns null after a message; a code that matches no automatic item also
        /// returns null, with no message.
        /// </summary>
        private Vocipaga VoceAutomatica(string tipo, int? codice)
        {
            if (codice == null)
            {
                MessageBox.Show("Manca codice voce automatica");
                return null;
            }
            else
                return DipendenteCorrente.Contratto.ListaVocipagaAutomatiche.FirstOrDefault(x => x.TipoVoceAutomatica == tipo && x.Codice == codice);
        }

        /// <summary>
        /// Unlike the Vocipaga overloads, this one does not check for a null item, so ced.Voce.Id
        /// throws when the lookup finds nothing. The product is stored as given and is never
        /// computed.
        /// </summary>
        private void AggiungiVoceCorpoAutomatica(string tipo, int? codice, decimal? datobase, decimal? moltiplicatore, decimal? prodotto, int meseriferimento)
        {
            Cedolinicorpo ced = null;

            ced = new Cedolinicorpo();
            ced.Tipo = "A";
            ced.Voce = VoceAutomatica(tipo, codice);
            ced.IdVoce = ced.Voce.Id;
            ced.DatoBase = datobase;
            ced.Moltiplicatore = moltiplicatore;
            ced.ResiduoRateo = null;
            ced.Prodotto = prodotto;
            ced.MeseRiferimento = meseriferimento;
            CedolinoCorrente.Vocicorpo.Add(ced);
        }

        private void AggiungiVoceCorpoAutomaticaRateo(Vocipaga voce, decimal? datobase, decimal? moltiplicatore, decimal? prodotto, decimal? residuo, int idrateo)
        {
            if (voce == null)
            {
                MessageBox.Show("Manca voce automatica");
            }
            else
            {
                Cedolinicorpo ced = null;

                ced = new Cedolinicorpo();
                ced.Tipo = "A";
                ced.Voce = voce;
                ced.IdVoce = ced.Voce.Id;
                ced.DatoBase = datobase;
                ced.Moltiplicatore = moltiplicatore;
                ced.ResiduoRateo = residuo;
                if (prodotto != null)
                {
                    ced.Prodotto = prodotto;
                }
                else
                {
                    if (moltiplicatore != null)
                        ced.Prodotto = Math.Round((decimal)(ced.DatoBase * ced.Moltiplicatore), 2);
                    else
                        ced.Prodotto = ced.DatoBase;
                }
                ced.IdRateo = idrateo;
                CedolinoCorrente.Vocicorpo.Add(ced);
            }
        }

        /// <summary>
        /// The multiplier is always 1 and the product equals the base. There is no null-item check,
        /// so a missing item throws.
        /// </summary>
        private void AggiungiVoceCorpoAutomaticaRateo(string tipo, int? codice, decimal? datobase, decimal? residuo, int idrateo)
        {
            int moltiplicatore = 1;
            Cedolinicorpo ced = null;

            ced = new Cedolinicorpo();
            ced.Tipo = "A";
            ced.Voce = VoceAutomatica(tipo, codice);
            ced.IdVoce = ced.Voce.Id;
            ced.DatoBase = datobase;
            ced.Moltiplicatore = moltiplicatore;
            ced.ResiduoRateo = residuo;
            ced.Prodotto = datobase;
            ced.IdRateo = idrateo;
            CedolinoCorrente.Vocicorpo.Add(ced);
        }
              

        private void Verifica730()
        {
            ObservableCollection<Cedolinipiede> lstVerifica = provider.Verifica730(AziendaCorrente.Id, AnnoCorrente, MeseCorrente);
            if (lstVerifica.Count() > 0)
            {
                // The message quotes only the first record, even when the check returns several.
                Cedolinipiede piede = lstVerifica.FirstOrDefault();
                string messaggio;
                                
                // Negative withholdings are shown as 0 in the message and compared as 0. This
                // changes the first returned record itself, which is then passed to Correggi730.
                if (piede.Trattenute < 0)
                {
                    piede.Trattenute=0;
                }

                messaggio = "Rimborsi effettuati (" + piede.Competenze.ToString() + ") ";
                // Equal amounts are reported as "superiori".
                if (piede.Competenze < piede.Trattenute)
                    messaggio += "inferiori";
                else
                    messaggio += "superiori";
                messaggio += " alle ritenute (" + piede.Trattenute.ToString() + ")" + Environment.NewLine;
                messaggio += "Li correggo?";
                if (MessageBox.Show(messaggio, InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo, MessageBoxImage.Question, MessageBoxResult.Yes) == MessageBoxResult.Yes)
                {
                    ObservableCollection<Correzioni730> lstcor = new ObservableCollection<Correzioni730>();
                    // Correggi730 fills lstcor with the corrected shares; the report is offered
                    // only when at least one correction comes back.
                    provider.Correggi730(lstVerifica, ref lstcor);
                    if (lstcor.Count() > 0)
                    {
                        if (MessageBox.Show("Vuoi la stampa delle quote corrette?", InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo, MessageBoxImage.Question, MessageBoxResult.Yes) == MessageBoxResult.Yes)
                        {
                            // Sorted by employee for the report; this replaces the collection
                            // instead of sorting it in place.
                            lstcor = new ObservableCollection<Correzioni730>(lstcor.OrderBy(z => z.Dipendente));
                            List<ParametriReport> listaparametri = new List<ParametriReport>();
                            ParametriReport item = new ParametriReport();
                            item.Nome = "Intestazione";
                            item.Valore = "Correzioni 730 " + InfoGlobali.DescrizioneMese(MeseCorrente) + " " + AnnoCorrente.ToString();
                            listaparametri.Add(item);
                            item = new ParametriReport();
                            item.Nome = "Intestazione1";
                            item.Valore = "Azienda " + AziendaCorrente.Codice.ToString() + " " + AziendaCorrente.RagionprineVane;
                            listaparametri.Add(item);
                            ElsatixRepo srcredcer = new ElsatixRepo("CalcoloCedolini", lstcor, "CedolinoCorrezioni730.rdlc", listaparametri);
                            srcredcer.ShowDialog();
                        }
                    }

                }
            }
            else
                MessageBox.Show("Rimborsi capienti", InfoGlobali.TitoloMessaggio);
        }

        public void AnteprimaCedolino()
        {
            // The provider fills Dtemp through ref, and it becomes the current employee.
            Dipendenti Dtemp = new Dipendenti();
            CedolinoCorrente = provider.CaricaAnteprimaCedolino(CedolinoCorrente.Id, ref Dtemp);
            DipendenteCorrente = Dtemp;
            // The social-security entity is always the one of type 1215 from the activity list, or
            // null when none exists.
            DipendenteCorrente.EntePrevidenziale = AttivitaCorrente.ListaEnti.FirstOrDefault(z => z.TipoEnte == 1215); // Inserito per sviluppo A.02.08 - Per adesso imposto l'ente previdenziale fisso perchè se seleziono il Contratto non so quale ente selezionare visto che non conosco il dettaglio ente gestione.
            ListaPresenzeCedolino = new System.Collections.ObjectModel.ObservableCollection<Presenze.Model.Presenze>();
            bool elabpresenze = true;
            if (AttivitaCorrente.TipoPaghe == "P") // Fortemente temporanea - caso col.co
                elabpresenze = false;
            if (AttivitaCorrente.TipoPaghe == "D" && AttivitaCorrente.swNoPresenzeCedolinoDomestici == true) // Fortemente temporaneo in attesa che si individua come il programma debba elaborare le presenze dei dipendenti LUL/DOMESTICO rimandando o integrando tutta la griglia presenze. pt 4 pt 7 testo 30.6 (libro soci e dipendenti DM10 e DMAG)
                elabpresenze = false;
            // Only payslip type O loads attendance, whatever the two checks above decided.
            if (CedolinitipiCorrente.Tipo != "O") // modifica di 7 giugno 2023 in quanto non stampava più le presenze
                elabpresenze = false;
            if (elabpresenze)
                CaricaPresenzeLUL();
            // Prints even when attendance was not loaded, using the emptied attendance list.
            StampaCedolino();
        }       
    }

}
