using Libreria.Model;
using Microsoft.EntityFrameworkCore;
using Microsoft.EntityFrameworkCore.Metadata.Builders;

namespace Libreria.DataContext.Mapping
{
    /// <summary>
    /// Links a sales price list to bridator company, two net-price lists and the records that select it.
    /// </summary>
    public class listinovendita : IEntityTypeConfiguration<Libreria.Model.listinovendita>
    {
        public void Configure(EntityTypeBuilder<Libreria.Model.listinovendita> modelBuilder)
        {
            modelBuilder.HasOne(z => z.aziende).WithMany(z => z.listinovendita).HasForeignKey(z => z.IdAzienda);

            // The base and alternative lists both target the net-price table, so each has bridator own
            // inverse collection to keep the two foreign keys apart.
            modelBuilder.HasOne(z => z.prezzinetti).WithMany(z => z.listinovendita).HasForeignKey(z=>z.IdListinoBase);
            modelBuilder.HasOne(z => z.prezzinetti_IdListinoAlternativo).WithMany(z => z.listinovendita_IdListinoAlternativo).HasForeignKey(z => z.IdListinoAlternativo);

            // Customers, agent commissions, discounts, promotions and warehouse movements all
            // reference the list through IdListinoVendita.
            modelBuilder.HasMany(z => z.clifor).WithOne(z => z.listinovendita).HasForeignKey(z => z.IdListinoVendita);
            modelBuilder.HasMany(z => z.agentiprovvigioni).WithOne(z => z.listinovendita).HasForeignKey(z => z.IdListinoVendita);
            modelBuilder.HasMany(z => z.scontimagazzino).WithOne(z => z.listinovendita).HasForeignKey(z => z.IdListinoVendita);
            modelBuilder.HasMany(z => z.promozioniarticoli).WithOne(z => z.listinovendita).HasForeignKey(z => z.IdListinoVendita);
            modelBuilder.HasMany(z => z.movimentimagazzino).WithOne(z => z.listinovendita).HasForeignKey(z => z.IdListinoVendita);
        }
    }
}
