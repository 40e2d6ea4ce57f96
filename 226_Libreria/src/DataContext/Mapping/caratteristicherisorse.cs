/*
 * Makes each resource characteristic the parent of two sets of child rows, both keyed by
 * IdCaratteristicaRisorsa: the ones attached to resource types and the ones attached to single
 * resources.
 */
using Microsoft.EntityFrameworkCore;

namespace Libreria.DataContext.Mapping
{
    public class caratteristicherisorse : IEntityTypeConfiguration<Libreria.Model.caratteristicherisorse>
    {
        public void Configure(Microsoft.EntityFrameworkCore.Metadata.Builders.EntityTypeBuilder<Libreria.Model.caratteristicherisorse> modelBuilder)
        {
            modelBuilder.HasMany(z => z.tipologierisorsecaratteristiche).WithOne(z => z.caratteristicherisorse).HasForeignKey(z => z.IdCaratteristicaRisorsa);
            modelBuilder.HasMany(z => z.risorsecaratteristiche).WithOne(z => z.caratteristicherisorse).HasForeignKey(z => z.IdCaratteristicaRisorsa);
        }
      
    }

}
