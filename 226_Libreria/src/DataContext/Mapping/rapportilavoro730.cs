/*
 * Links the 730 entity to its company and person records, so each row carries IdAzienda and
 * IdAnagrafica keys and appears in the parents' rapportilavoro730 collections.
 */
using Libreria.Model;
using Microsoft.EntityFrameworkCore;
using Microsoft.EntityFrameworkCore.Metadata.Builders;

namespace Libreria.DataContext.Mapping
{
    public class rapportilavoro730 : IEntityTypeConfiguration<Model.rapportilavoro730>
    {
        public void Configure(EntityTypeBuilder<Model.rapportilavoro730> modelBuilder)
        {

            modelBuilder.HasOne(z => z.aziende).WithMany(z => z.rapportilavoro730).HasForeignKey(z => z.IdAzienda);
            modelBuilder.HasOne(z => z.anagrafica).WithMany(z => z.rapportilavoro730).HasForeignKey(z => z.IdAnagrafica); 
        }
    }
}
