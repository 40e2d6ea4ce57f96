/*
 * Registers gruppidebug with an empty Configure, so its table shape comes only from EF Core
 * conventions and any attributes on the model class.
 */
using Microsoft.EntityFrameworkCore;
using Microsoft.EntityFrameworkCore.Metadata.Builders;
using Libreria.Model;

namespace Libreria.DataContext.Mapping {
    public class gruppidebug : IEntityTypeConfiguration<Libreria.Model.gruppidebug> {
        public void Configure(EntityTypeBuilder<Libreria.Model.gruppidebug> modelBuilder) {
            // no mapped relationships defined in this configuration
        }
    }
}
