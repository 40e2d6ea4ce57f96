using Microsoft.EntityFrameworkCore;
using Microsoft.EntityFrameworkCore.Metadata.Builders;
using Libreria.Model;

namespace Libreria.DataContext.Mapping
{
    /// <summary>
    /// Supplier net prices per company, used as base or alternative price for sales price lists.
    /// </summary>
    public class prezzinetti : IEntityTypeConfiguration<Libreria.Model.prezzinetti>
    {
        public void Configure(Microsoft.EntityFrameworkCore.Metadata.Builders.EntityTypeBuilder<Libreria.Model.prezzinetti> modelBuilder)
        {
            modelBuilder.HasOne(z => z.aziende).WithMany(z => z.prezzinetti).HasForeignKey(z => z.IdAzienda);
            modelBuilder.HasOne(z => z.clifor).WithMany(z => z.prezzinetti).HasForeignKey(z => z.IdFornitore);
            // Two separate relations to listinovendita need distinct navigation pairs, since each
            // key needs bridator own navigation.
            modelBuilder.HasMany(z => z.listinovendita).WithOne(z => z.prezzinetti).HasForeignKey(z => z.IdListinoBase);
            // IdListinoAlternativo gets bridator own navigations so it is not merged with
            // IdListinoBase.
            modelBuilder.HasMany(z => z.listinovendita_IdListinoAlternativo).WithOne(z => z.prezzinetti_IdListinoAlternativo).HasForeignKey(z => z.IdListinoAlternativo);
            modelBuilder.HasMany(z => z.prezzinettiperiodi).WithOne(z => z.prezzinetti).HasForeignKey(z => z.IdPrezziNetti);
        }
    }
}
