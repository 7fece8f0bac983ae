# Environment of the program and its tests under Mono.
export MONO_IOMAP=all
export DOTNET_CLI_TELEMETRY_OPTOUT=1
export DOTNET_NOLOGO=1
# The database: PostgreSQL behind the SQL Server stand-in (stubs/SqlServer). The SQL login and its
# password are settings of this machine; tools/services.sh writes them into LocalSetting.inf.
# ".\BELRORO" names this computer as the server (the program takes another name for a client PC);
# SqlClient finds the instance's port through the stand-in's browser answer on UDP 1434.
export BELRORO_SQL_INSTANCE="${BELRORO_SQL_INSTANCE:-.\\BELRORO}"
export BELRORO_SQL_DATABASE="${BELRORO_SQL_DATABASE:-Belroro}"
export BELRORO_SQL_USER="${BELRORO_SQL_USER:-belroro}"
export BELRORO_SQL_PASSWORD="${BELRORO_SQL_PASSWORD:-belroro-local}"
export BELRORO_PGPORT="${BELRORO_PGPORT:-5439}"
# The online shop stand-in's port: the seeded eShop.ApiUrl (090_EShop.sql) names it.
export BELRORO_ESHOP_PORT="${BELRORO_ESHOP_PORT:-5480}"
# The SMS gateway stand-in's port: SmsIrRestful.Url's default (http://localhost:8087/api/) names it.
export BELRORO_SMS_PORT="${BELRORO_SMS_PORT:-8087}"
# The loyalty card service stand-in's port: the appSetting ManiBon.Url of the program's App.config names it.
export BELRORO_LOYALTY_PORT="${BELRORO_LOYALTY_PORT:-8095}"
# sqlcmd.exe, which the update switches start by name: the stand-in's launcher (stubs/SqlCmd/path).
export PATH="$(cd "$(dirname "${BASH_SOURCE[0]}")/.." && pwd)/stubs/SqlCmd/path:$PATH"
