/*
 * Registers codicidm with EF Core and makes Codice its primary key, so rows are identified by that
 * code rather than a conventional Id.
 */
using Libreria.Model;
using Microsoft.EntityFrameworkCore;
using Microsoft.EntityFrameworkCore.Metadata.Builders;

namespace Libreria.DataContext.Mapping
{
    public class codicidm: IEntityTypeConfiguration<Libreria.Model.codicidm>
    {
        public void Configure(EntityTypeBuilder<Libreria.Model.codicidm> modelBuilder)
        {
            modelBuilder.HasKey(z => z.Codice);
            
        }
    }
}
