/*
 * Voids a fiscal receipt on a cash register. It finds the register configuration and fills a
 * RegistratoreCassa with void data taken from the dynamic record. For OLIRT registers it builds a
 * reduced receipt instead. The result goes to StampaScontrino, whose RispostaRT is returned.
 */
using System;
using Libreria;
using Libreria.Model;
using LibreriaStampe;
using LibreriaModelStampe.Model;
using System.Collections.ObjectModel;

namespace LibreriaStampe.Hotel.ContoHotel
{
    public static partial class Metodi
    {
        public static RispostaRT AnnullaScontrinoRT(dynamic record, datirt datiRT)
        {
            // A null flag becomes false, so the bool casts further down can't fail when unboxing
            // null.
            if (record.swPdf == null)
                record.swPdf = false;

            #region Prepara i dati dell'oggetto
            var registratore = new LibreriaModelStampe.Model.RegistratoreCassa();
            registratore.swPdf = (bool)record.swPdf;

            stampantiruoli config = null;
            // The text from index 10 of NumeroFiscale is used as a structure id to look up the
            // register. For example, a 14-character value yields a 4-character id.
            if (!string.IsNullOrEmpty(record.NumeroFiscale) && record.NumeroFiscale.Length >= 11)
            {
                string IdStrutturaRicettiva = record.NumeroFiscale.Substring(10);
                if (!string.IsNullOrEmpty(IdStrutturaRicettiva))
                    config = Stampante.CercaRegistratore(IdStrutturaRicettiva);
            }
            // If that lookup is skipped or finds nothing, the configuration comes from the
            // record's IdStrutturaRicettiva and Sezionale.
            if (config == null)
                config = Stampante.ImpostaRegistratore(new LibreriaModelStampe.Model.RegistratoreCassa(), record.IdStrutturaRicettiva, record.Sezionale);
            RispostaRT rispostaRT = new RispostaRT();

            // With no configuration at all, the method returns only this message and prints
            // nothing.
            if (config == null)
            {
                rispostaRT.Risposta = "Manca definizione reg.cassa";
                return rispostaRT;
            }
            // Every register type except OLIRT gets bridator void data filled in field by field here.
            if (config.RTTipo != "OLIRT")
            {
                registratore.TipoMovimento = "AN";
                // Enum.Parse throws when RTTipo is not a TipoRegistratoreCassa member name.
                registratore.TipoRegistratore = (TipoRegistratoreCassa)(Enum.Parse(typeof(TipoRegistratoreCassa), config.RTTipo));
                registratore.IndirizzoIP = config.RTIndirizzoIP;
                // The port is set only when configured, so an empty RTPorta keeps the object's
                // default.
                if (!string.IsNullOrEmpty(config.RTPorta))
                    registratore.PortaIndirizzoIP = Convert.ToInt32(config.RTPorta);
                registratore.NumeroCopie = config.RTNumeroCopie;
                registratore.swStampaQuantita = config.RTStampaQuantita;
                registratore.ModelloRT = config.RTModello;
                registratore.swRidotto = config.RTswRidotto;
                registratore.RTswPausaCopiaInterna = config.RTswPausaCopiaInterna;
                registratore.swArrotondamento = config.RTArrotondamento;

                registratore.TotaleDocumento = (decimal)record.TotaleDocumento;
                // Deferred or unpaid documents are voided with a zero total. For example, a total
                // of 50 with CorrispettivoNonPagato 20 is sent as 0.
                if (record.swDifferito == true || (record.CorrispettivoNonPagato != null && record.CorrispettivoNonPagato != 0))
                    registratore.TotaleDocumento = 0;

                registratore.Sezionale = (int)record.Sezionale;
                registratore.ListaArticoli = new ObservableCollection<RegistratoreCassaDettaglio>();
                registratore.ListaIncassi = new ObservableCollection<RegistratoreCassaIncasso>();
                registratore.Sezionale = (int)record.Sezionale;
                registratore.DataDocumento = (DateTime?)record.DataDocumento;
                // DateTime.MinValue means no print time was supplied, so the document date is used
                // instead.
                if (datiRT.DataOraStampa != DateTime.MinValue)
                    registratore.DataScontrino = datiRT.DataOraStampa;
                else
                    registratore.DataScontrino = (DateTime)record.DataDocumento;
                registratore.NumeroScontrino = (int)record.NumeroScontrino;
                registratore.ChiusuraScontrino = (int)record.NumeroChiusuraRegCassa;
                registratore.Matricola = (string)record.MatricolaRegCassa;
                registratore.swPdf = (bool)record.swPdf;
            }
            else
            {
                var @data = (DateTime)record.DataDocumento;
                if (datiRT.DataOraStampa != DateTime.MinValue)
                    @data = datiRT.DataOraStampa;
                // This overwrites the caller's record, and the date text depends on the current
                // culture.
                record.NumeroFiscale = "AN" + @data.ToShortDateString() + record.NumeroFiscale;
                registratore = PreparaScontrinoRidotto(record, config);
            }
            #endregion
            // The response is set from StampaScontrino only when no message was recorded earlier.
            if (string.IsNullOrEmpty(rispostaRT.Risposta))
                rispostaRT = StampaScontrino(registratore, config, rispostaRT);

            return rispostaRT;
        }
    }
}
