using System;
using System.Collections.Generic;
using System.Collections.ObjectModel;
using System.Linq;
using System.Linq.Expressions;
using System.Reflection;
using System.Windows;
using System.Windows.Controls;
using System.Windows.Data;
using System.Windows.Input;
using Uniemens.View;
using Uniemens.DataAccess;
using Uniemens.DialogRicerca;
using Uniemens.Model;
using Libreria;
using System.IO;
using System.Data.Common;
using GestioneAnagrafica.View;
using Main;
using LibreriaPaghe;
using LibreriaMain.Controlli;
using ControlliTelematici.UgoFunzioniTelematici;
using ControlliTelematici.View;
using LibreriaMain.Convertitori;
using Microsoft.EntityFrameworkCore;
using System.Data;

namespace Uniemens.VVModel
{
    public partial class UniemensVVM : ZENRELORModel
    {
        /// <summary>
        /// Writes each tag as an element whose name comes from the generation entry of the same
        /// Tipo. Each opening line must be matched by a closing line at the same depth, because
        /// SpaziFileUniemens is shared by every writer method and sets the indentation of all later
        /// lines.
        /// </summary>
        void ScriviTagUniemens(StreamWriter writer, IEnumerable<Model.Uniemenstag> ltuniemenstag)
        {
            foreach (Model.Uniemenstag tuniemenstag in ltuniemenstag)
            {
                Model.UniemensgenerazioneTAG uniemensgenerazione = LUniemensgenerazioneTAG.FirstOrDefault(z => z.Tipo == tuniemenstag.Tipo);

                // Indentation is three spaces per level below the first. At depth 1 there are no
                // spaces; at depth 3 there are six.
                writer.WriteLine(new string(' ', 3 * (SpaziFileUniemens - 1)) + "<" + uniemensgenerazione.Descrizione + ">");
                SpaziFileUniemens += 1;

                // For Tipo 559 the tag content goes one level deeper, inside a CongCIGDAltre
                // element. That element is closed just before the outer tag, so the open and close
                // steps must stay in mirrored order.
                if (tuniemenstag.Tipo == 559) {
                    writer.WriteLine(new string(' ', 3 * (SpaziFileUniemens - 1)) + "<CongCIGDAltre>");
                    SpaziFileUniemens += 1;
                    }

                ScriviCampoUniemens(writer, uniemensgenerazione.Causale, tuniemenstag.Causale);

                // For Tipo 015 the fields are written only when non-zero, while for 510 and 502
                // they are written whenever a value is present, even zero. The two tests are
                // different on purpose, so they should not be merged.
                if (tuniemenstag.Tipo == 015)
                {
                    if (!FunzioniNumeriche.IsNullOrZero(tuniemenstag.Valore))
                        ScriviCampoUniemens(writer, "NumGG", tuniemenstag.Valore.Value.ToString("0"));

                    if (!FunzioniNumeriche.IsNullOrZero(tuniemenstag.Imponibile))
                        ScriviCampoUniemens(writer, "AltroImponibile", ((Int32)tuniemenstag.Imponibile.Value).ToString());
                }

                if (tuniemenstag.Tipo == 510 || tuniemenstag.Tipo == 502)
                {
                    if (tuniemenstag.Valore.HasValue)
                        ScriviCampoUniemens(writer, "NumGG", tuniemenstag.Valore.Value.ToString("0"));

                    if (tuniemenstag.NumeroDipendenti.HasValue)
                        ScriviCampoUniemens(writer, "NumDip", tuniemenstag.NumeroDipendenti.Value.ToString("0"));

                    if (tuniemenstag.Imponibile.HasValue)
                        ScriviCampoUniemens(writer, "Retribuzione", tuniemenstag.Imponibile.Value.ToString("0"));
                }
                else
                {
                    // For Tipo 501 the employee count is written under the field name held in the
                    // generation's Importo. NumeroDipendenti must have a value here, or reading
                    // Value throws.
                    if (uniemensgenerazione.Importo != null && tuniemenstag.Tipo == 501)
                        ScriviCampoUniemens(writer, uniemensgenerazione.Importo, ((Int32)tuniemenstag.NumeroDipendenti.Value).ToString());
                }

                // This runs for every Tipo, including 501, so a 501 tag with an amount gets two
                // elements with the same field name.
                if (tuniemenstag.Importo.HasValue)
                    ScriviCampoUniemens(writer, uniemensgenerazione.Importo, tuniemenstag.Importo.ToString());

                // This closing step must match the opening at the top of the loop: same Tipo test
                // and reverse order. Otherwise the depth counter drifts and the closing tag lands
                // under the wrong parent.
                if (tuniemenstag.Tipo == 559)
                {
                    SpaziFileUniemens -= 1;
                    writer.WriteLine(new string(' ', 3 * (SpaziFileUniemens - 1)) + "</CongCIGDAltre>");
                }

                SpaziFileUniemens -= 1;
                writer.WriteLine(new string(' ', 3 * (SpaziFileUniemens - 1)) + "</" + uniemensgenerazione.Descrizione + ">");
            }
        }

        void ScriviCampoUniemens(StreamWriter sw, string nomecampo, string informazione)
        {
            if (informazione == null) informazione = string.Empty;
            // Every value is upper-cased except the sender's company name, which keeps bridator
            // original case. A null value becomes an empty element rather than being skipped.
            if (nomecampo != "RagSocMittente") informazione = informazione.ToUpper();
            sw.WriteLine(new string(' ', 3 * (SpaziFileUniemens - 1)) + "<" + nomecampo + ">" + informazione + "</" + nomecampo + ">");
        }

        void ScriviCampoUniemens(StreamWriter sw, string nomecampo, string informazione, string nomeattributo, string attributo)
        {
            // An eight-character value with the DATA attribute is read as yyyyMMdd and rewritten
            // with dashes: 20240131 becomes 2024-01-31. Values of any other length pass through
            // unchanged and are not upper-cased.
            if (attributo == "DATA" && informazione.Length == 8)
                informazione = informazione.Substring(0, 4) + "-" + informazione.Substring(4, 2)
                    + "-" + informazione.Substring(6, 2);

            sw.WriteLine(new string(' ', 3 * (SpaziFileUniemens - 1)) + "<" + nomecampo +
                         " " + nomeattributo + "=\"" + attributo + "\">" + informazione + "</" + nomecampo + ">");
        }

        void CIGUniemensAzienda()
        {
            // The type list is filled once and then reused on later visits.
            if (LUniemensCIGAziendaTipo == null)
            {
                LUniemensCIGAziendaTipo = new ObservableCollection<Libreria.GestioneTabelle.Tabelle>();
                LUniemensCIGAziendaTipo.Add(new Libreria.GestioneTabelle.Tabelle { Codice = "O", Descrizione = "Ordinaria" });
                LUniemensCIGAziendaTipo.Add(new Libreria.GestioneTabelle.Tabelle { Codice = "S", Descrizione = "Straordinaria" });
                LUniemensCIGAziendaTipo.Add(new Libreria.GestioneTabelle.Tabelle { Codice = "C", Descrizione = "Solidarietà" });
                LUniemensCIGAziendaTipo.Add(new Libreria.GestioneTabelle.Tabelle { Codice = "D", Descrizione = "Deroga" });
                LUniemensCIGAziendaTipo.Add(new Libreria.GestioneTabelle.Tabelle { Codice = "F", Descrizione = "FondoSol" });
            }

            InfoPage.VediPage<UCUniemensCIGAzienda>(ListaUC, this);
        }

        void StampaDMUniemensAzienda()
        {
            CalcoliMensili.DataAccess.CalcoliMensiliProvider cmprovider = new CalcoliMensili.DataAccess.CalcoliMensiliProvider();
            CalcoliMensili.VVModel.CalcoliMensiliVVM cmvvmCalcoli = new CalcoliMensili.VVModel.CalcoliMensiliVVM(cmprovider);
            CalcoliMensili.Model.Posizioni inps = new CalcoliMensili.Model.Posizioni();
            inps.Dipendenti = new ObservableCollection<CalcoliMensili.Model.Uniemensdipendenti>();
            inps.Denuncia = new CalcoliMensili.Model.Uniemensazienda();
            inps.Denuncia.ForzaAziendale = UniemensAziendaCorrente.ForzaAziendale;
            inps.Denuncia.Tags = new ObservableCollection<CalcoliMensili.Model.Uniemenstag>();

            LUniemensDebitoCredito = provider.GetUniemensTag(1, UniemensAziendaCorrente.Id);
            foreach (Model.Uniemenstag utag in LUniemensDebitoCredito)
            {
                CalcoliMensili.Model.Uniemenstag ctag = new CalcoliMensili.Model.Uniemenstag();
                Libreria.GestioneDB.CopiaProprieta(utag, ctag);
                inps.Denuncia.Tags.Add(ctag);
            }

            ObservableCollection<Model.Uniemenscigazienda> lcig = provider.GetUniemensCIGAzienda(UniemensAziendaCorrente.Id);
            // UniemensCIGAzienda is created only when there are authorisations, so it stays unset
            // for positions without any.
            if (lcig.Count() > 0)
            {
                inps.Denuncia.UniemensCIGAzienda = new ObservableCollection<CalcoliMensili.Model.Uniemenscigazienda>();
            }
            foreach (Model.Uniemenscigazienda ucig in lcig)
            {
                CalcoliMensili.Model.Uniemenscigazienda ccig = new CalcoliMensili.Model.Uniemenscigazienda();
                Libreria.GestioneDB.CopiaProprieta(ucig, ccig);
                ccig.Tags = new ObservableCollection<CalcoliMensili.Model.Uniemenstag>();
                inps.Denuncia.UniemensCIGAzienda.Add(ccig);
            }

            // Employees are loaded for the position and the current month, with their tags,
            // variations and extra info. Each one is copied into the separate calculation model,
            // so the totals work on copies.
            inps.ListaCodiciFiscali = new List<string>();
            ObservableCollection<Uniemensdipendenti> ldipendenti = provider.GetUniemensDipendentiCompleto(AziendeEntiCorrente.Id, (Int16)AnnoCorrente, (Byte)MeseCorrente);
            foreach (Model.Uniemensdipendenti udip in ldipendenti)
            {
                inps.ListaCodiciFiscali.Add(udip.CodiceFiscale);
                CalcoliMensili.Model.Uniemensdipendenti cdip = new CalcoliMensili.Model.Uniemensdipendenti();
                Libreria.GestioneDB.CopiaProprieta(udip, cdip);
                cdip.Tags = new ObservableCollection<CalcoliMensili.Model.Uniemenstag>();
                foreach (Model.Uniemenstag utag in udip.UniemensTag)
                {
                    CalcoliMensili.Model.Uniemenstag ctag = new CalcoliMensili.Model.Uniemenstag();
                    Libreria.GestioneDB.CopiaProprieta(utag, ctag);
                    cdip.Tags.Add(ctag);
                }
                cdip.Variazioni = new ObservableCollection<CalcoliMensili.Model.Uniemensvariazioni>();
                foreach (Model.Uniemensvariazioni uvariazione in udip.Variazioni)
                {
                    CalcoliMensili.Model.Uniemensvariazioni cvariazione = new CalcoliMensili.Model.Uniemensvariazioni();
                    Libreria.GestioneDB.CopiaProprieta(uvariazione, cvariazione);
                    cdip.Variazioni.Add(cvariazione);
                }
                cdip.InfoAgg = new ObservableCollection<CalcoliMensili.Model.Uniemensinfoagg>();
                foreach (Model.Uniemensinfoagg uinfoagg in udip.InfoAgg)
                {
                    CalcoliMensili.Model.Uniemensinfoagg cinfoagg = new CalcoliMensili.Model.Uniemensinfoagg();
                    Libreria.GestioneDB.CopiaProprieta(uinfoagg, cinfoagg);
                    cdip.InfoAgg.Add(cinfoagg);
                }
                inps.Dipendenti.Add(cdip);
            }
            // This flag is cleared before the totals are computed.
            cmvvmCalcoli.swCalcolaTotaliPosizione = false;
            cmvvmCalcoli.CalcolaTotaliPosizione(inps, AnnoCorrente, MeseCorrente, false);

            ObservableCollection<Model.StampaDM> ldm = new ObservableCollection<Model.StampaDM>();
            // The summary is built only when the monthly totals produced detail rows. With none,
            // nothing is printed and no dialog opens.
            if (inps.ListaDettagliodm.Count() > 0)
            {
                decimal debitototale;
                debitototale = 0;
                decimal creditototale;
                creditototale = 0;
                Int32 rigo = 0;
                // Quadro B rows take line numbers first and Quadro D rows continue the same count.
                // The lookup by Rigo always creates a new line here, because rigo keeps
                // increasing, so debit and credit never share a line.
                foreach (CalcoliMensili.Model.Dettagliodm ddm in inps.ListaDettagliodm.Where(z => z.Quadro == "B"))
                {
                    rigo += 1;
                    Model.StampaDM stampadm = ldm.FirstOrDefault(z => z.Rigo == rigo);
                    if (stampadm == null)
                    {
                        stampadm = new Model.StampaDM();
                        stampadm.Rigo = rigo;
                        ldm.Add(stampadm);
                    }
                    stampadm.Codice = ddm.Codice;
                    stampadm.Qualifica = ddm.Qualifica;
                    stampadm.TipoContribuzione = ddm.TipoContribuzione;
                    stampadm.NumeroDipendenti = ddm.Dipendenti;
                    stampadm.NumeroGiornate = ddm.Valore;
                    stampadm.Retribuzioni = (decimal)ddm.Imponibile;
                    stampadm.Debito = ddm.ImportoDebito;
                    stampadm.Aliquota = ddm.Aliquota;
                    // The totals add Importo, not the ImportoDebito and ImportoCredito values
                    // shown on each line, so the printed balance follows Importo.
                    debitototale += ddm.Importo;
                }
                foreach (CalcoliMensili.Model.Dettagliodm ddm in inps.ListaDettagliodm.Where(z => z.Quadro == "D"))
                {
                    rigo += 1;
                    Model.StampaDM stampadm = ldm.FirstOrDefault(z => z.Rigo == rigo);
                    if (stampadm == null)
                    {
                        stampadm = new Model.StampaDM();
                        stampadm.Rigo = rigo;
                        ldm.Add(stampadm);
                    }
                    stampadm.Codice = ddm.Codice;
                    stampadm.Credito = ddm.ImportoCredito;
                    creditototale += ddm.Importo;
                }

                // Lines are re-sorted by code, qualification and contribution type, so the final
                // print order can differ from the Rigo numbering.
                ldm = new ObservableCollection<StampaDM>(ldm.OrderBy(x => x.Codice).ThenBy(x => x.Qualifica).ThenBy(x => x.TipoContribuzione));

                List<ParametriReport> parametri = new List<ParametriReport>();

                ParametriReport param = new ParametriReport();
                param.Nome = "Intestazione";
                param.Valore = "Stampa DM10 azienda " + AziendaCorrente.RagionprineVane + " Mese di " + InfoGlobali.DescrizioneMese(MeseCorrente) + " " + AnnoCorrente.ToString();
                parametri.Add(param);

                ParametriReport param1 = new ParametriReport();
                param1.Nome = "Intestazione1";
                param1.Valore = "Matricola azienda " + AziendeEntiCorrente.Matricola + " Codice Fiscale " + AziendaCorrente.CodiceFiscale + " Numero dipendenti " + UniemensAziendaCorrente.NumeroLavoratori.ToString();
                parametri.Add(param1);

                ParametriReport param2 = new ParametriReport();
                param2.Nome = "Intestazione2";
                // Only the difference is shown, rounded to two decimals. With debit 1500 and
                // credit 1700 the text is a credit of 200. Equal totals show as a debit of 0.
                if (creditototale > debitototale)
                    param2.Valore = "Saldo a credito del datore di lavoro :" + Math.Round(creditototale - debitototale, 2).ToString();
                else
                    param2.Valore = "Saldo a debito del datore di lavoro :" + Math.Round(debitototale - creditototale, 2).ToString();
                parametri.Add(param2);

                ElsatixRepo repo = new ElsatixRepo("Uniemens", ldm, "UniemensStampaDM.rdlc", parametri);
                // The export folder uses a four-digit company code and a yyyyMM period: company
                // 12, March 2024 gives "Azienda 0012\202403".
                repo.PathExport = "Azienda " + AziendaCorrente.Codice.ToString("0000") + "\\" + AnnoCorrente.ToString("0000") + MeseCorrente.ToString("00");
                repo.NomeExport = "DM posizione " + AziendeEntiCorrente.Matricola;
                repo.ShowDialog();
            }
        }

        void AggiornaUniemensAzienda()
        {
            provider.AggiornaUniemensAzienda(UniemensAziendaCorrente);
            Esci();
        }

        void CancellaUniemensAzienda()
        {
            // The confirmation dialog defaults to No, so pressing Enter does not delete.
            if (MessageBox.Show("Confermi la cancellazione?", InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo,
                        MessageBoxImage.Question, MessageBoxResult.No) == MessageBoxResult.No) return;

            provider.CancellaUniemensAzienda(UniemensAziendaCorrente);
            Esci();
        }

        public void CaricaUniemensCIGAziende()
        {
            LUniemensCIGAzienda = provider.GetUniemensCIGAzienda(UniemensAziendaCorrente.Id);
        }

        public void VediPageUniemensCIGAziendaDettaglio()
        {
            InfoPage.VediPage<UCUniemensCIGAziendaDettaglio>(ListaUC, this);
        }

        public void GestioneSindacatiUniemensAzienda()
        {
            InfoPage.VediPage<UCUniemensSindacatiVisualizza>(ListaUC, this);
        }

        void NuovoUniemensAziendaCIG()
        {
            UniemensCIGAziendaCorrente = new Uniemenscigazienda();
            // A new authorisation defaults to type O, the first entry in the type list, and is
            // tied to the current declaration.
            UniemensCIGAziendaCorrente.Tipo = "O";
            UniemensCIGAziendaCorrente.IdUniemensAzienda = UniemensAziendaCorrente.Id;
            InfoPage.VediPage<UCUniemensCIGAziendaDettaglio>(ListaUC, this);
        }

        bool CanAggiornaUniemensAziendaCIG()
        {
            if (UniemensCIGAziendaCorrente == null) return false;
            else
                return !string.IsNullOrEmpty(UniemensCIGAziendaCorrente.NumeroAutorizzazione) && UniemensCIGAziendaCorrente.NumeroAutorizzazione.Length == 12;

        }

        void AggiornaUniemensAziendaCIG()
        {
            provider.AggiornaUniemensAziendaCIG(UniemensCIGAziendaCorrente);
            Esci();
        }

        void CancellaUniemensAziendaCIG()
        {
            if (MessageBox.Show("Confermi la cancellazione?", InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo,
                                MessageBoxImage.Question, MessageBoxResult.No) == MessageBoxResult.No) return;

            provider.CancellaUniemensAziendaCIG(UniemensCIGAziendaCorrente);
            Esci();
        }

        void DipendentiUniemens()
        {
            AziendaCorrente.swUniemensPosAgri = false;
            // If no position is selected, the company's first one is used, when the company has
            // any.
            if (AziendeEntiCorrente == null && AziendaCorrente.AziendeEnti != null) AziendeEntiCorrente = AziendaCorrente.AziendeEnti.FirstOrDefault();

            InfoPage.VediPage<UCUniemensDipendentiVisualizza>(ListaUC, this);
        }

        void DipendentiUniemens41()
        {
            AziendaCorrente.swUniemensPosAgri = false;
            if (AziendeEntiCorrente == null && AziendaCorrente.AziendeEnti != null) AziendeEntiCorrente = AziendaCorrente.AziendeEnti.FirstOrDefault();

            InfoPage.VediPage<UCUniemensDipendenti41Visualizza>(ListaUC, this);
        }

        void CollaboratoriUniemens()
        {
            InfoPage.VediPage<UCUniemensCollaboratoriVisualizza>(ListaUC, this);
        }

        bool ListaUniemensdipFiltroDati(object item)
        {
            Uniemensdipendenti dip = (Uniemensdipendenti)item;
            // An empty filter matches every employee. Otherwise the match ignores case and looks
            // for the text anywhere in the name.
            if (dip == null) return false;
            else if (DescrizioneUniemensFiltro != null && !string.IsNullOrEmpty(DescrizioneUniemensFiltro))
                return dip.NomeDipendente.ToUpper().Contains(DescrizioneUniemensFiltro.ToUpper());
            else
                return true;
        }

        public void CaricaUniemensdipendenti(bool swuniemenssr41)
        {
            if (AziendeEntiCorrente != null)
            {
                LUniemensDipendenti = provider.GetUniemensDipendenti(AziendeEntiCorrente.Id, (Int16)AnnoCorrente, (Byte)MeseCorrente, swuniemenssr41);
                LUniemensDipendentiView = CollectionViewSource.GetDefaultView(LUniemensDipendenti);
            }
        }

        void CaricaEventiperSettimana()
        {
            LUniemenssettimane = provider.GetUniemensSettimane(UniemensDipendentiCorrente.Id);
            if (LUniemenssettimane == null) return;

            // Adds up the credit differences per event code, but only for rows with Settimana 0. A
            // missing value counts as zero. For example, two rows for the same code with 3 and 4
            // give one entry, "code-7".
            Dictionary<string, Int32> diffaccredito = new Dictionary<string, Int32>();
            LEventiSettimana1 = new ObservableCollection<string>();
            LEventiSettimana2 = new ObservableCollection<string>();
            LEventiSettimana3 = new ObservableCollection<string>();
            LEventiSettimana4 = new ObservableCollection<string>();
            LEventiSettimana5 = new ObservableCollection<string>();
            LEventiSettimana6 = new ObservableCollection<string>();
            LEventiSettimanaDiffAccredito = new ObservableCollection<string>();

            ObservableCollection<ModelRicerca> lsettimane = CaricaSettimanedaUniemens(UniemensDipendentiCorrente);
            Int32 numerosettimanapagata = 0;
            // The n-th paid week goes into the field leventisettimana n, found by reflection. A
            // field must exist for every week number the loop can reach, up to six, or GetField
            // returns null and the call fails.
            foreach (ModelRicerca item in lsettimane)
            {
                numerosettimanapagata += 1;
                // Convert.ToByte throws if a week code is not numeric or falls outside 0–255.
                IEnumerable<Uniemenssettimane> lriga = LUniemenssettimane.Where(z => z.Settimana == Convert.ToByte(item.Codice));
                foreach (Uniemenssettimane sett in lriga)
                    CaricaListaEventiSettimana("leventisettimana" + numerosettimanapagata.ToString(), sett.CodiceEvento);
            }

            foreach (Uniemenssettimane sett in LUniemenssettimane)
            {
                if (sett.Settimana == 0)
                {
                    Int32 valore = 0;
                    if (sett.DifferenzeAccredito.HasValue) valore = (Int32)sett.DifferenzeAccredito;

                    if (diffaccredito.ContainsKey(sett.CodiceEvento))
                        diffaccredito[sett.CodiceEvento] = diffaccredito[sett.CodiceEvento] + valore;
                    else
                        diffaccredito.Add(sett.CodiceEvento, valore);
                }
            }

            if (diffaccredito.Count > 0)
            {
                foreach (var item in diffaccredito)
                    LEventiSettimanaDiffAccredito.Add(item.Key + "-" + item.Value.ToString());
            }
        }

        void CaricaListaEventiSettimana(string lista, string campo)
        {
            // The field is looked up by bridator exact name, so renaming a leventisettimanaN field
            // breaks this silently at compile time and fails only at runtime.
            FieldInfo fi = this.GetType().
            GetField(lista, BindingFlags.NonPublic
            | BindingFlags.Instance
            | BindingFlags.Static
            | BindingFlags.Public);

            MethodInfo method = fi.FieldType.GetMethod("Add");
            object[] parametro = new object[]
                {
                campo
                };

            method.Invoke(fi.GetValue(this), parametro);
        }

        void CaricaEventiperGiorno()
        {
            LUniemensGiorno = provider.GetUniemensGiorno(UniemensDipendentiCorrente.Id);
        }

        bool CanNuovoUniemensdip()
        {
            if (AziendaCorrente == null) return false;
            return AziendaCorrente.AziendeEnti != null;
        }

        void NuovoUniemensdip()
        {
            DateTime datadefault = new DateTime(AnnoCorrente, MeseCorrente, 1);
            LDipendenti = provider.GetDipendenti(AziendeEntiCorrente.Id, datadefault, false);
            ObservableCollection<ModelRicerca> lmodel = new ObservableCollection<ModelRicerca>();
            foreach (Uniemensdipendenti dip in LDipendenti)
                lmodel.Add(new ModelRicerca { Codice = dip.IdRapportiLavoroVarianti.ToString(), Descrizione = dip.NomeDipendente });

            IUniemensModalDialogHost host = new UCUniemensModelDialogHost(lmodel);
            host.Title = "Seleziona un dipendente";
            host.Show(DialogClosedDipendenti);
        }

        void DialogClosedDipendenti(IUniemensModalDialogHost dialogHost)
        {
            string iddipendente = ((UCUniemensModelDialog)dialogHost.HostedContent).ValoreRitorno;
            if (string.IsNullOrEmpty(iddipendente)) return;

            // The id comes back as text from the selection dialog. FirstOrDefault returns null if
            // no row matches, and the next line would then fail.
            UniemensDipendentiCorrente = LDipendenti.FirstOrDefault(z => z.IdRapportiLavoroVarianti == Convert.ToInt32(iddipendente));
            UniemensDipendentiCorrente.Anno = (Int16)AnnoCorrente;
            UniemensDipendentiCorrente.Mese = (Byte)MeseCorrente;
            VediPageUniemensdip(false);
        }

        public void VediPageUniemensdip(bool swuniemenssr41)
        {
            // The period runs from the first to the last day of the current month. For a new
            // record it is narrowed to the hiring and termination dates before the week range is
            // worked out.
            DateTime datastart = new DateTime(AnnoCorrente, MeseCorrente, 1);
            DateTime datafine = datastart.AddMonths(1).AddDays(-1);
            StackPanelBoolProperty = true;
            // Id 0 means the record is not saved yet. It is rejected if the list already holds the
            // same tax code with the same three qualifications.
            if (UniemensDipendentiCorrente.Id == 0)
            {
                if (LUniemensDipendenti != null && UniemensDipendentiCorrente.Id == 0)
                {
                    if (LUniemensDipendenti.FirstOrDefault(z => z.CodiceFiscale == UniemensDipendentiCorrente.CodiceFiscale && z.Qualifica1 == UniemensDipendentiCorrente.Qualifica1 &&
                        z.Qualifica2 == UniemensDipendentiCorrente.Qualifica2 && z.Qualifica3 == UniemensDipendentiCorrente.Qualifica3) != null)
                    {
                        MessageBox.Show("Attenzione questo dipendente risulta già caricato.", InfoGlobali.TitoloMessaggio);
                        return;
                    }
                }

                if (datastart < UniemensDipendentiCorrente.DataAssunzione)
                    datastart = (DateTime)UniemensDipendentiCorrente.DataAssunzione;

                if (UniemensDipendentiCorrente.DataCessazione != null && datafine > UniemensDipendentiCorrente.DataCessazione)
                    datafine = (DateTime)UniemensDipendentiCorrente.DataCessazione;

                // New records start with the minimum-wage check on and the zero-taxable override
                // off. Saved records are reloaded instead.
                UniemensDipendentiCorrente.swRispettoMinimale = true;
                UniemensDipendentiCorrente.swForzaturaImponibileZero = false;

                StackPanelBoolProperty = false;
            }
            else
                UniemensDipendentiCorrente = provider.GetUniemensDipendente(UniemensDipendentiCorrente);

            UniemensDipendentiCorrenteSettimanaInizio = Varie.SettimanaEmens(datastart);
            UniemensDipendentiCorrenteSettimanaFine = Varie.SettimanaEmens(datafine);
            if (!swuniemenssr41)
                InfoPage.VediPage<UCUniemensDipendenti>(ListaUC, this);
            else
                InfoPage.VediPage<UCUniemensDipendenti41>(ListaUC, this);
        }

        void DenunciaAziendaleUniemensdip()
        {
            // If no declaration exists for the position and month, an empty one is created and
            // saved at once, so the page always has a stored record.
            UniemensAziendaCorrente = provider.GetUniemensAzienda(AziendeEntiCorrente.Id, (Int16)AnnoCorrente, (Byte)MeseCorrente);
            if (UniemensAziendaCorrente == null)
            {
                UniemensAziendaCorrente = new Uniemensazienda();
                UniemensAziendaCorrente.IdAziendeEnti = AziendeEntiCorrente.Id;
                UniemensAziendaCorrente.Anno = (Int16)AnnoCorrente;
                UniemensAziendaCorrente.Mese = (Byte)MeseCorrente;
                provider.AggiornaUniemensAzienda(UniemensAziendaCorrente);
            }
            InfoPage.VediPage<UCUniemensAzienda>(ListaUC, this);
        }

        void AggiornaUniemensdip()
        {
            provider.AggiornaUniemensdip(UniemensDipendentiCorrente);

            UserControl uc = ListaUC.Peek();
            // The detail panel is shown again only when the top page is the standard employee
            // view.
            if (uc is UCUniemensDipendenti)
            {
                StackPanelBoolProperty = true;
                Pannello.Visibility = Visibility.Visible;
            }
        }

        bool CanAggiornaUniemensdip()
        {
            if (UniemensDipendentiCorrente == null) return false;
            else
                return (!string.IsNullOrEmpty(UniemensDipendentiCorrente.Qualifica1) || UniemensDipendentiCorrente.Aliquota != null && UniemensDipendentiCorrente.Aliquota != 0);
        }
    }
}
