/*
 * Declares every foreign key of lineavenditeacquisti for Entity Framework Core: two links to
 * codiciiva, ten to schedecontabili, and one collection of documentimagazzino rows that point back
 * to it. Each link names both its navigation and the inverse collection on the target. None calls
 * IsRequired, so whether a link is optional follows the nullability of its key property.
 */
using Libreria.Model;
using Microsoft.EntityFrameworkCore;
using Microsoft.EntityFrameworkCore.Metadata.Builders;

namespace Libreria.DataContext.Mapping
{
    public class lineavenditeacquisti : IEntityTypeConfiguration<Libreria.Model.lineavenditeacquisti>
    {
        public void Configure(EntityTypeBuilder<Libreria.Model.lineavenditeacquisti> modelBuilder)
        {
            // Two VAT codes are linked, so each needs bridator own navigation pair; one shared inverse
            // collection would make Entity Framework unable to tell the relationships apart.
            modelBuilder.HasOne(z => z.codiciiva_IdIvaArt15).WithMany(z => z.lineavenditeacquisti_IdIvaArt15).HasForeignKey(z=>z.IdIvaArt15);
            modelBuilder.HasOne(z => z.codiciiva_IdIvaArrotondamenti).WithMany(z => z.lineavenditeacquisti_IdIvaArrotondamenti).HasForeignKey(z=>z.IdIvaArrotondamenti);
            // The ten schedecontabili links follow the same rule as the VAT pair: navigation and
            // inverse collection both carry the key's name as a suffix, so a new key needs a
            // matching pair of properties on both model classes.
            modelBuilder.HasOne(z => z.schedecontabili_scIdArrotondamenti).WithMany(z => z.lineavenditeacquisti_scIdArrotondamenti).HasForeignKey(z => z.scIdArrotondamenti);
            modelBuilder.HasOne(z => z.schedecontabili_scIdMerci).WithMany(z => z.lineavenditeacquisti_scIdMerci).HasForeignKey(z => z.scIdMerci);
            modelBuilder.HasOne(z => z.schedecontabili_scIdOmaggio).WithMany(z => z.lineavenditeacquisti_scIdOmaggio).HasForeignKey(z => z.scIdOmaggio);
            modelBuilder.HasOne(z => z.schedecontabili_scIdSconti).WithMany(z => z.lineavenditeacquisti_scIdSconti).HasForeignKey(z => z.scIdSconti);
            modelBuilder.HasOne(z => z.schedecontabili_scIdCassa).WithMany(z => z.lineavenditeacquisti_scIdCassa).HasForeignKey(z => z.scIdCassa);
            modelBuilder.HasOne(z => z.schedecontabili_scIdSpeseImponibili).WithMany(z => z.lineavenditeacquisti_scIdSpeseImponibili).HasForeignKey(z => z.scIdSpeseImponibili);
            modelBuilder.HasOne(z => z.schedecontabili_scIdSpeseIncasso).WithMany(z => z.lineavenditeacquisti_scIdSpeseIncasso).HasForeignKey(z => z.scIdSpeseIncasso);
            modelBuilder.HasOne(z => z.schedecontabili_scIdSpeseEsenti).WithMany(z => z.lineavenditeacquisti_scIdSpeseEsenti).HasForeignKey(z => z.scIdSpeseEsenti);
            modelBuilder.HasOne(z => z.schedecontabili_scIdSpeseTrasporto).WithMany(z => z.lineavenditeacquisti_scIdSpeseTrasporto).HasForeignKey(z => z.scIdSpeseTrasporto);
            modelBuilder.HasOne(z => z.schedecontabili_scIdSpeseImballo).WithMany(z => z.lineavenditeacquisti_scIdSpeseImballo).HasForeignKey(z => z.scIdSpeseImballo);

            // Many documentimagazzino rows can reference one line through IdLineaVenditaAcquisti;
            // this is the only collection configured from this side of the relationships.
            modelBuilder.HasMany(z => z.documentimagazzino).WithOne(z => z.lineavenditeacquisti).HasForeignKey(z => z.IdLineaVenditaAcquisti);
        }
    }
}
