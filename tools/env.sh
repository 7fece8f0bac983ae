# Environment of the program and its tests under Mono.
export MONO_IOMAP=all
export DOTNET_CLI_TELEMETRY_OPTOUT=1
export DOTNET_NOLOGO=1
