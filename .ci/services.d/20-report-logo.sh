#!/usr/bin/env bash
# The reports print the company logo from Company.logoFilePath; the seed leaves it empty and the logo file is not in the
# repository, so point it at the plain placeholder logo of this checkout (009_ReportingClass/logo.png). Idempotent.
set -euo pipefail
cd "$(dirname "$0")/../.."
logo="$(pwd)/009_ReportingClass/logo.png"
su postgres -c "psql -d obdavio -qc \"UPDATE company SET logofilepath = '$logo' WHERE coalesce(logofilepath, '') = '' OR logofilepath LIKE '%/009_ReportingClass/logo.png'\"" >/dev/null
echo "report logo: $logo"
