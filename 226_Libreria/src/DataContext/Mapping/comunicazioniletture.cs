/*
 * Configures comunicazioniletture for EF Core as a row that ties one comunicazioni record, through
 * IdComunicazione, to one tecnici record, through IdTecnico, and each of those records can have
 * many such rows.
 */
using Libreria.Model;
using Microsoft.EntityFrameworkCore;
using Microsoft.EntityFrameworkCore.Metadata.Builders;

namespace Libreria.DataContext.Mapping
{
    public class comunicazioniletture: IEntityTypeConfiguration<Libreria.Model.comunicazioniletture>
    {
        public void Configure(EntityTypeBuilder<Libreria.Model.comunicazioniletture> modelBuilder)
        {
            modelBuilder.HasOne(z => z.comunicazioni).WithMany(z => z.comunicazioniletture).HasForeignKey(z => z.IdComunicazione);
            modelBuilder.HasOne(z => z.tecnici).WithMany(z => z.comunicazioniletture).HasForeignKey(z => z.IdTecnico);
        }
    }
}
