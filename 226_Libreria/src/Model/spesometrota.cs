/*
 * Totals row for a spesometro header, holding a nullable count per section and no counterparty
 * data.
 */
using System;

namespace Libreria.Model
{
    public class spesometrota
    {
        public int Id { get; set; }
        public int IdSpesometro { get; set; }
        /// <summary>
        /// Each field counts rows of one section; BL is split into three counts for bridator three
        /// cases.
        /// </summary>
        public Nullable<int> NumeroRighiQuadroFA { get; set; }
        public Nullable<int> NumeroRighiQuadroSA { get; set; }
        public Nullable<int> NumeroRighiBlackListQuadroBL { get; set; }
        public Nullable<int> NumeroRighiNRQuadroBL { get; set; }
        public Nullable<int> NumeroRighiANRQuadroBL { get; set; }
        /// <summary>
        /// FE and FR each get two counts, Fatture and Riepilogativi, which by name line up with the
        /// swDocumentoRiepilogativo flag on their rows.
        /// </summary>
        public Nullable<int> NumeroFattureQuadroFE { get; set; }
        public Nullable<int> NumeroRiepilogativiQuadroFE { get; set; }
        public Nullable<int> NumeroFattureQuadroFR { get; set; }
        public Nullable<int> NumeroRiepilogativiQuadroFR { get; set; }
        public Nullable<int> NumeroNoteQuadroNE { get; set; }
        public Nullable<int> NumeroNoteQuadroNR { get; set; }
        public Nullable<int> NumeroRighiQuadroDF { get; set; }
        public Nullable<int> NumeroRighiQuadroFN { get; set; }
        public Nullable<int> NumeroRighiQuadroSE { get; set; }
        /// <summary>
        /// All counts are nullable and none is computed here, so they match the header's child
        /// lists only if the code that writes them keeps them in step.
        /// </summary>
        public Nullable<int> NumeroClientiQuadroTU { get; set; }
        /// <summary>
        /// The header owns a list of these rows, so NumeroModulo is what sets one totals row apart
        /// from another under the same header.
        /// </summary>
        public Nullable<int> NumeroModulo { get; set; }

        public virtual spesometro spesometro { get; set; }
    }
}
