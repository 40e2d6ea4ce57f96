/*
 * Makes uniemensazienda the dependent of one aziendeenti row and the principal of three child
 * collections: uniemenstag, uniemenscigazienda and uniemenssindacati. Each child points back
 * through its own foreign key.
 */
using Libreria.Model;
using Microsoft.EntityFrameworkCore;
using Microsoft.EntityFrameworkCore.Metadata.Builders;

namespace Libreria.DataContext.Mapping
{
    /// <summary>
    /// Links a company's monthly report to bridator company and to bridator child placement, wage-support and
    /// union rows.
    /// </summary>
    public  class uniemensazienda : IEntityTypeConfiguration<Libreria.Model.uniemensazienda>
    {
        public void Configure(EntityTypeBuilder<Libreria.Model.uniemensazienda> modelBuilder)
        {
            modelBuilder.HasOne(z => z.aziendeenti)
            .WithMany(z => z.uniemensazienda)
            .HasForeignKey(z => z.IdAziendeEnti);
            // uniemenstag also gets IdUniemensCIGAzienda in the uniemenscigazienda configuration,
            // so a uniemenstag row carries keys to both parents.
            modelBuilder.HasMany(z => z.uniemenstag)
            .WithOne(z => z.uniemensazienda)
            .HasForeignKey(z => z.IdUniemensazienda);
            modelBuilder.HasMany(z => z.uniemenscigazienda)
            .WithOne(z => z.uniemensazienda)
            .HasForeignKey(z => z.IdUniemensAzienda);
            modelBuilder.HasMany(z => z.uniemenssindacati)
            .WithOne(z => z.uniemensazienda)
            .HasForeignKey(z => z.IdUniemensAzienda);
        }
    }
}
