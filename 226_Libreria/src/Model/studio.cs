/*
 * Settings of an accounting firm, tied to its own registry record by IdAnagrafica and the
 * anagrafica navigation. They cover Lul authorization data, the firm expense figure, and
 * electronic-invoice options: user, email address, sending type, import folder and deferred
 * sending. The constructor prepares empty lists for linked companies, professionals, company
 * links, liquidazioneiva, spesometro and tabellafe rows, so they can be filled without null
 * checks.
 */
using System;
using System.Collections.Generic;

namespace Libreria.Model
{
    /// <summary>
    /// Accounting firm, linked to bridator own registry record, with electronic-invoice sending
    /// settings.
    /// </summary>
    public class studio
    {
        public int Id { get; set; }
        public int IdAnagrafica { get; set; }
        public string? NumeroAutorizzazioneLul { get; set; }
        public DateTime? DataAutorizzazioneLul { get; set; }
        /// <summary>
        /// The Lul authorization number, date and seat are separate nullables, and nothing here
        /// requires them to be set together.
        /// </summary>
        public int? SedeAutorizzazioneLul { get; set; }
        public bool? swStampaStudioLul { get; set; }
        public string? TestoStampaNomeStudio { get; set; }
        public decimal? AlqSpeseStudio { get; set; }
        public string? UtenteFE { get; set; }
        public string? IndirizzoEmailXML { get; set; }
        public string? TipoInvioXML { get; set; }
        /// <summary>
        /// CartellaImportFile is a non-nullable string with no initializer, so it is null on a new
        /// object until assigned.
        /// </summary>
        public string CartellaImportFile { get; set; }
        /// <summary>
        /// Two independent nullable flags govern deferred sending, one general and one by email.
        /// </summary>
        public bool? swFEInvioDifferito { get; set; }
        public bool? swFEInvioDifferitoEmail { get; set; }
        public int? IdFe { get; set; }
        public string? tokenInvioFacile { get; set; }

        public virtual anagrafica anagrafica { get; set; }
        public virtual List<aziende> aziende { get; set; }

        public virtual List<studioprofessionisti> studioprofessionisti { get; set; }
        public virtual List<aziendestudio> aziendestudio { get; set; }
        public virtual List<liquidazioneiva> liquidazioneiva { get; set; }
        public virtual List<spesometro> spesometro { get; set; }
        public virtual List<tabellafe> tabellafe { get; set; }

        /// <summary>
        /// Assigns all six collections declared above. The anagrafica navigation stays null until
        /// it is set.
        /// </summary>
        public studio()
        {
            aziende = new List<aziende>();

            studioprofessionisti = new List<studioprofessionisti>();
            aziendestudio = new List<aziendestudio>();
            liquidazioneiva = new List<liquidazioneiva>();
            spesometro = new List<spesometro>();
            tabellafe = new List<tabellafe>();
        }
    }
}
