/*
 * Builds the printable pages of the cash document held in CassaCorrente, one ContiHotel per page,
 * and appends them to ListaConti. In preview it only formats the heading. Otherwise it draws and
 * checks a document number, may move issuing to the central cash structure, sets the date, may add
 * stamp duty, and finally takes fiscal numbers. Detail rows are written by reflection into
 * numbered Descrizione/Importo properties, with a new page each time
 * DatiGeneraliHotel.ContoNumeroRighe rows are filled. IntestaDocumento heads every page and
 * ChiudiDocumento finishes the last one.
 */
using System;
using System.Collections.ObjectModel;
using System.ComponentModel;
using System.Linq;
using System.Windows;
using LibreriaHotel.Model;
using Conto.Model;
using Libreria;
using System.Windows.Threading;
using GestioneAnagrafica.DataAccess;
using GestioneAnagrafica.Model;
using LibreriaHotel.VVServices;
using LibreriaStampe;
using System.Windows.Markup;
using LibreriaHotel;
using LibreriaHotel.DataAccess;
using LibreriaModelStampe.Model;
using System.Xml.Serialization;
using static LibreriaModelStampe.Model.Stampe;
using LibreriaWS;

namespace Conto.VVModel
{
    public partial class ContoVVM : INotifyPropertyChanged
    {

        #region 

        /// <summary>
        /// Returns false if the numbering check is refused or the user stops a FT/NC document that
        /// lacks tax codes; in every other case it returns true. Pages already added to ListaConti
        /// stay there when it returns false.
        /// </summary>
        private bool CreaDettaglioDocumento(bool anteprima)
        {
            int idsoggiorno;
            Strutturericettive struttura;
            int numeroDocumento;

            decimal decQuantita;
            decimal decValore;
            int indice;
            // Structure ids compared with StrutturaCorrente.Id and looked up in ListaStrutture
            // when issuing is moved to the central cash.
            const int idCassaCentrale = 1;
            const int idPiscina = 2;

            bool result = true;


            // Quantity and unit value of the stamp duty row added further down.
            int impostaBollo = 1;
            int importoBollo = 2;

            ParametriConto parametriConto;
            ContiHotel conto;
            string strNumero;

            parametriConto = new ParametriConto();
            // In preview the heading becomes e.g. "Anteprima Fattura"; the non-preview branch
            // overwrites it without the prefix.
            parametriConto.IntestazioneDocumento = "Anteprima ";

            switch (CassaCorrente.TipoDocumento)
            {
                case "RF":
                    parametriConto.IntestazioneDocumento += "Ricevuta fiscale";
                    break;
                case "FT":
                    parametriConto.IntestazioneDocumento += "Fattura";
                    break;
            }

            parametriConto.VisibilitaFincatura = Visibility.Collapsed;
            parametriConto.VisibilitaImporti = Visibility.Visible;

            // First throws if no department has TipoProduzione 1, so such a department must exist
            // even for a preview.
            idsoggiorno = ListaReparti.First(x => x.TipoProduzione == 1).Id;

            struttura = StrutturaCorrente;

            // Preview shows the ruling and skips numbering entirely, so
            // CassaCorrente.NumeroDocumento and DataDocumento are left as they were.
            if (anteprima) parametriConto.VisibilitaFincatura = Visibility.Visible;
            else
            {
                //fiscalmente se in questo conto c'è un riepilogo del soggiorno il documento viene emesso dalla cassa centrale
                if (InfoGlobali.LicenzaUso == "833" &&
                    StrutturaCorrente.Id == idPiscina && CassaCorrente.ListaDettaglio.FirstOrDefault(x => x.IdReparto == idsoggiorno) != null)
                {
                    // From here on, numbering, the heading and fiscal numbers use the central cash
                    // structure's codes, and the document itself is stored under that structure.
                    struttura = ListaStrutture.FirstOrDefault(x => x.Id == idCassaCentrale);

                    CassaCorrente.IdStrutturaRicettiva = idCassaCentrale;
                }

                // The number is drawn before the check; if the check is refused, the same number
                // goes back through ScalaNumerazione below.
                numeroDocumento = Libreria.Varie.GetNumerazione("CASSA", struttura.CodiceAzienda, struttura.CodiceAttivita, DatiGeneraliHotel.DataLavoro.Year, (int)CassaCorrente.Sezionale, LibreriaHotel.VarieHotel.TipoDocumento(CassaCorrente.TipoDocumento, DatiGeneraliHotel.swNumerazioneNC), true);
                // "D" means the number is a duplicate and always blocks. "S" means the previous
                // number is missing, and the user may go on; the default button is No. Any other
                // result lets the number stand.
                switch (LibreriaHotel.DataAccess.LibreriaHotelProvider.ControlloNumerazione(struttura.CodiceAzienda, struttura.CodiceAttivita, DatiGeneraliHotel.DataLavoro.Year, CassaCorrente.Sezionale, CassaCorrente.TipoDocumento, numeroDocumento, DatiGeneraliHotel.swNumerazioneNC))
                {
                    case "D":
                        MessageBox.Show("Errore nella numerazione del documento: " + CassaCorrente.TipoDocumento + " " + numeroDocumento.ToString() + " duplicato", Libreria.InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Error);
                        result = false;
                        break;
                    case "S":
                        if (MessageBox.Show("Errore nella numerazione del documento: " + CassaCorrente.TipoDocumento + " " + numeroDocumento.ToString() + " manca precedente! Continuo?", Libreria.InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo, MessageBoxImage.Error, MessageBoxResult.No) == MessageBoxResult.No) result = false;
                        break;
                }
                if (!result)
                {
                    Libreria.Varie.ScalaNumerazione("CASSA", struttura.CodiceAzienda, struttura.CodiceAttivita, DatiGeneraliHotel.DataLavoro.Year, (int)CassaCorrente.Sezionale, CassaCorrente.TipoDocumento, numeroDocumento);
                    return result;
                }
                else CassaCorrente.NumeroDocumento = numeroDocumento;

                switch (CassaCorrente.TipoDocumento)
                {
                    case "RF":
                        parametriConto.IntestazioneDocumento = "Ricevuta fiscale";
                        break;
                    case "FT":
                        parametriConto.IntestazioneDocumento = "Fattura";
                        break;
                }

                CassaCorrente.DataDocumento = DatiGeneraliHotel.DataLavoro;
                // Only when the working date is behind today, and not in debug mode, is the user
                // offered today's date. Yes is the default.
                if (DateTime.Now.Date > CassaCorrente.DataDocumento && !InfoGlobali.ModalitaDebug)
                {
                    if (System.Windows.MessageBox.Show("Adeguo la data del documento al " + DateTime.Now.Date.ToShortDateString() + "?", Libreria.InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo, MessageBoxImage.Warning, MessageBoxResult.Yes) == MessageBoxResult.Yes)
                    {
                        CassaCorrente.DataDocumento = DateTime.Now.Date;
                    }
                }

                strNumero = string.Empty;

                // Produces a heading such as "Fattura nr. <formatted number> del <date>".
                // strNumero is passed by ref and reused later as the row text buffer.
                parametriConto.IntestazioneDocumento = parametriConto.IntestazioneDocumento + " nr. " + LibreriaHotel.VarieHotel.FormaNumeroDocumento(struttura.Id, CassaCorrente.NumeroDocumento, CassaCorrente.Sezionale, ref strNumero) + " del " + CassaCorrente.DataDocumento.ToShortDateString();
            }

            #region Importi
            // Charged documents with deferred payment hide the amounts on every page.
            if (CassaCorrente.Addebito == "A" && CassaCorrente.swDifferito == true) parametriConto.VisibilitaImporti = Visibility.Collapsed;
            #endregion

            conto = new ContiHotel();
            IntestaDocumento(conto, CassaCorrente, parametriConto);
            PreparaDocumento();



            //BOLLO VIRTUALE  !!!

            if (DatiGeneraliHotel.swAutomatismoBollo == true && CassaCorrente.TipoDocumento == "FT"
                && CassaCorrente.Id == 0 && (CassaCorrente.DatiFe == null || CassaCorrente.DatiFe.ImportoBollo.IsNullOrZero()))
            {
                var tmpTotale = CassaCorrente.TotaleDocumento;
                // Requires a total of at least 77.47 and zero VAT across all rates. For example, a
                // total of 100 with only exempt lines qualifies, while any taxed line blocks it.
                if (tmpTotale >= 77.47M && (CassaCorrente.ListaIva.Sum(x => x.Imposta)).ToDecimal() == 0)
                {
                    if (CassaCorrente.DatiFe == null)
                    {
                        CassaCorrente.DatiFe = new Datife();
                        CassaCorrente.DatiFeDoc = new Datifedocumenti();
                    }
                    // The amount is set even when no stamp VAT code is configured; in that case no
                    // row is added and no total changes.
                    CassaCorrente.DatiFe.ImportoBollo = 2;

                    if (!string.IsNullOrEmpty(DatiGeneraliHotel.CodiceIvaBollo))
                    {
                        CassaCorrente.ListaDettaglio.Add(new Cassadettaglio
                        {
                            Descrizione = "Imposta di bollo",
                            Quantita = impostaBollo,
                            ValoreUnitario = importoBollo,
                            Valore = importoBollo,
                            CodiceIva = DatiGeneraliHotel.CodiceIvaBollo
                        });

                        // All three totals grow by the same amount, so an exempt total of 100
                        // becomes 102 everywhere.
                        CassaCorrente.TotaleComplessivo = CassaCorrente.TotaleComplessivo + CassaCorrente.DatiFe.ImportoBollo;
                        CassaCorrente.TotaleDocumento = CassaCorrente.TotaleDocumento + CassaCorrente.DatiFe.ImportoBollo;
                        CassaCorrente.NettoAPagare = CassaCorrente.NettoAPagare + CassaCorrente.DatiFe.ImportoBollo;

                        // The stamp amount is added to the taxable base of the existing VAT line
                        // for the stamp code, or of a new one if none exists.
                        var cassaiva = CassaCorrente.ListaIva.FirstOrDefault(x => x.CodiceIva == DatiGeneraliHotel.CodiceIvaBollo);

                        if (cassaiva == null)
                        {
                            cassaiva = new Cassaiva();
                            cassaiva.CodiceIva = DatiGeneraliHotel.CodiceIvaBollo;
                            cassaiva.Codiva = ListaCodiciIva.FirstOrDefault(x => x.Codice == DatiGeneraliHotel.CodiceIvaBollo);

                            CassaCorrente.ListaIva.Add(cassaiva);
                        }

                        cassaiva.Imponibile += (decimal)CassaCorrente.DatiFe.ImportoBollo;

                        // The first payment, or else the first open item, absorbs the stamp so
                        // that settlement still matches the new total.
                        if (CassaCorrente.ListaIncassi.Count() != 0)
                        {
                            var incasso = CassaCorrente.ListaIncassi[0];
                            incasso.Valore += (decimal)CassaCorrente.DatiFe.ImportoBollo;
                        }
                        else if (CassaCorrente.ListaSospesi.Count() != 0)
                        {
                            var partita = CassaCorrente.ListaSospesi[0];
                            partita.Importo += (decimal)CassaCorrente.DatiFe.ImportoBollo;
                        }
                        System.Windows.MessageBox.Show("Inserita automaticamente imposta di bollo", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Information);
                    }
                }
            }
            // Only a holder with stored e-invoice reference data (section, administrative
            // reference or reason) triggers the question. Each field is copied only when it is
            // filled in.
            if (!CassaCorrente.IdAnagraficaIntestatario.IsNullOrZero())
            {
                Anagrafica anagrafica = GestioneAnagraficaProvider.GetAnagrafica(CassaCorrente.IdAnagraficaIntestatario.Value);

                if (!string.IsNullOrEmpty(anagrafica.FESezione) || !string.IsNullOrEmpty(anagrafica.FERiferimentoAmministrativo) || !string.IsNullOrEmpty(anagrafica.FECausale))
                {
                    if (MessageBox.Show("Inserisco i dati particolari in fattura?", InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo, MessageBoxImage.Warning, MessageBoxResult.Yes) == MessageBoxResult.Yes)
                    {
                        // DatiFe and DatiFeDoc are created together, so a document that already
                        // has DatiFe is expected to have DatiFeDoc too.
                        if (CassaCorrente.DatiFe == null)
                        {
                            CassaCorrente.DatiFe = new Datife();
                            CassaCorrente.DatiFeDoc = new Datifedocumenti();
                        }
                        
                        CassaCorrente.DatiFeDoc.Sezione = anagrafica.FESezione;
                        if (!anagrafica.FEDataDocumento.IsNullOrZero())
                            CassaCorrente.DatiFeDoc.DataDocumento = anagrafica.FEDataDocumento;
                        if (!string.IsNullOrEmpty(anagrafica.FENumeroDocumento))
                            CassaCorrente.DatiFeDoc.NumeroDocumento = anagrafica.FENumeroDocumento;
                        if (!string.IsNullOrEmpty(anagrafica.FECodiceCommessaConvenzione))
                            CassaCorrente.DatiFeDoc.CodiceCommessaConvenzione = anagrafica.FECodiceCommessaConvenzione;
                        if (!string.IsNullOrEmpty(anagrafica.FECodiceCUP))
                            CassaCorrente.DatiFeDoc.CodiceCUP = anagrafica.FECodiceCUP;
                        if (!string.IsNullOrEmpty(anagrafica.FECodiceCIG))
                            CassaCorrente.DatiFeDoc.CodiceCIG = anagrafica.FECodiceCIG;
                        if (!string.IsNullOrEmpty(anagrafica.FERiferimentoAmministrativo))
                            CassaCorrente.DatiFe.RiferimentoAmministrativo = anagrafica.FERiferimentoAmministrativo;
                        if (!string.IsNullOrEmpty(anagrafica.FECausale))
                            CassaCorrente.DatiFe.RiferimentoAmministrativo = anagrafica.FECausale;
                    }
                }
            }
            indice = 0;

            Servizi arrangiamento;

            // Pagination works like this: with ContoNumeroRighe = 20 and 45 rows, rows 1–20 fill
            // page 1. When row 21 arrives, indice equals 20, so page 1 is stored and a fresh
            // headed page starts. The last 5 rows stay in conto for ChiudiDocumento.
            foreach (Cassadettaglio dettaglio in CassaCorrente.ListaDettaglio)
            {
                if (indice == DatiGeneraliHotel.ContoNumeroRighe)
                {
                    ListaConti.Add(conto);
                    conto = new ContiHotel();

                    IntestaDocumento(conto, CassaCorrente, parametriConto);

                    indice = 0;
                }

                indice++;

                // Missing quantity or unit value counts as 0 in the formatted columns.
                decQuantita = 0;
                if (dettaglio.Quantita != null)
                {
                    decQuantita = (decimal)dettaglio.Quantita;
                }
                decValore = 0;
                if (dettaglio.ValoreUnitario != null) decValore = (decimal)dettaglio.ValoreUnitario;
                
                strNumero = string.Empty;
                var descrizione = dettaglio.Descrizione;

                // Account type "A" and rows with neither quantity nor unit value print the bare
                // description, with no columns.
                if (TipoConto == "A" || (dettaglio.Quantita.IsNullOrZero() && dettaglio.ValoreUnitario.IsNullOrZero()))
                {
                    strNumero = dettaglio.Descrizione;
                }
                else
                {

                    // strNumero was just emptied, so bridator length is 0 and this branch always runs.
                    if ((strNumero.Length > 30 && decQuantita > 1) || strNumero.Length <= 30)
                    {
                        // Per-person arrangements with a guest count show the quantity as a whole
                        // number in 7 columns plus "x" and the guest count. Other rows show the
                        // quantity with two decimals in 10 columns. For example, 3 becomes "3,00",
                        // right-aligned.
                        arrangiamento = ListaArrangiamenti.FirstOrDefault(x => x.Id == dettaglio.IdServizi);

                        if (arrangiamento != null && arrangiamento.htlswAddebitoPersona == true && !dettaglio.NumeroOspiti.IsNullOrZero())
                            strNumero = strNumero + FunzioniStringhe.PadRight(dettaglio.Descrizione, 30) + decQuantita.ToString("###0").PadLeft(7) + "x" + dettaglio.NumeroOspiti.ToString().PadRight(2);
                        else
                            strNumero = strNumero + FunzioniStringhe.PadRight(dettaglio.Descrizione, 30) + decQuantita.ToString("###0.00").Replace('.', ',').PadLeft(10);
                        // The unit value column (12 wide, comma decimals) is omitted when payment
                        // is deferred.
                        if (CassaCorrente.swDifferito != true)
                            strNumero = strNumero + decValore.ToString("#####0.00").Replace('.', ',').PadLeft(12);
                    }
                }

                // ContiHotel must expose properties named Descrizione01, Importo01 and onward up
                // to ContoNumeroRighe. A missing name makes GetProperty return null and SetValue
                // throw.
                conto.GetType().GetProperty("Descrizione" + indice.ToString("00")).SetValue(conto, strNumero);
                conto.GetType().GetProperty("Importo" + indice.ToString("00")).SetValue(conto, dettaglio.Valore);

                // A description longer than 30 characters with quantity above 1 takes an extra
                // row, which holds the text from character 30 on and has no amount. That row may
                // itself start a new page.
                if (descrizione.Length > 30 && decQuantita > 1)
                {
                    if (indice == DatiGeneraliHotel.ContoNumeroRighe)
                    {
                        ListaConti.Add(conto);
                        conto = new ContiHotel();

                        IntestaDocumento(conto, CassaCorrente, parametriConto);

                        indice = 0;
                    }

                    indice++;

                    conto.GetType().GetProperty("Descrizione" + indice.ToString("00")).SetValue(conto, descrizione.Substring(30));
                }
            }

            // conto is passed by ref, so ChiudiDocumento may replace the page object that is
            // filled with payments and added below.
            ChiudiDocumento(ref conto, parametriConto, indice);



            if (CassaCorrente.swDifferito != true)
            {

                // Payments go only on the last page. A payment type with no register code is sent
                // as type 1.
                conto.ListaIncassi = new ObservableCollection<RegistratoreCassaIncasso>();

                foreach (Cassaincassi incasso in CassaCorrente.ListaIncassi)
                {
                    RegistratoreCassaIncasso registratoreCassaIncasso = new RegistratoreCassaIncasso();
                    registratoreCassaIncasso.ImportoIncasso = incasso.Valore;
                    if (!incasso.TipoIncasso.PagamentoRegistratoreCassa.IsNullOrZero())
                        registratoreCassaIncasso.TipoIncasso = incasso.TipoIncasso.PagamentoRegistratoreCassa.Value;
                    else registratoreCassaIncasso.TipoIncasso = 1;

                    conto.ListaIncassi.Add(registratoreCassaIncasso);
                }
            }

          

            ListaConti.Add(conto);

            // Invoices and credit notes without both tax code and VAT number can still be stopped
            // here; No is the default. On stop, the number goes back to ScalaNumerazione and
            // NumeroDocumento is reset to 0.
            if (!anteprima && (CassaCorrente.TipoDocumento == "FT" || CassaCorrente.TipoDocumento == "NC"))
            {
                if (CassaCorrente.Intestatario == null || (string.IsNullOrEmpty(CassaCorrente.Intestatario.CodiceFiscale) && string.IsNullOrEmpty(CassaCorrente.Intestatario.PartitaIva)))
                {
                    if (MessageBox.Show("Mancano codice fiscale e/o partita IVA! Continuo?", InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo, MessageBoxImage.Warning, MessageBoxResult.No) == MessageBoxResult.No)
                    {
                        Libreria.Varie.ScalaNumerazione("CASSA", struttura.CodiceAzienda, struttura.CodiceAttivita, DatiGeneraliHotel.DataLavoro.Year, (int)CassaCorrente.Sezionale, CassaCorrente.TipoDocumento, CassaCorrente.NumeroDocumento);

                        CassaCorrente.NumeroDocumento = 0;

                        return false;
                    }
                }
            }

            // Documents dated before 2019, and every type other than FT or NC, take a fiscal
            // number from the section sequence. Each further page draws one more number that is
            // not stored, so a 3-page document uses three numbers.
            if (!anteprima && (CassaCorrente.DataDocumento.Year < 2019 || (CassaCorrente.TipoDocumento != "FT" && CassaCorrente.TipoDocumento != "NC")))
            {
                CassaCorrente.NumeroFiscale = Libreria.Varie.GetSezionale("SEZIONALI", struttura.CodiceAzienda, struttura.CodiceAttivita, 0, (int)CassaCorrente.Sezionale, string.Empty, true);

                if (ListaConti.Count() > 1)
                {
                    for (int k = 1; k < ListaConti.Count(); k++)
                    {
                        Libreria.Varie.GetSezionale("SEZIONALI", struttura.CodiceAzienda, struttura.CodiceAttivita, 0, (int)CassaCorrente.Sezionale, string.Empty, true);
                    }
                }
            }
            return result;
        }


        #endregion

    }
}
