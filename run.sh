#!/usr/bin/env bash
# Builds SMGRpro, puts the stand-ins of stubs/ in place and starts the program with mono.
set -e
here=$(cd "$(dirname "$0")" && pwd)
dotnet build "$here/src/SMGRpro.vbproj" -c Release -v q -nologo -clp:ErrorsOnly >&2
out=$here/src/bin/Release/net48

# The registry content Windows always has, without overwriting what is there.
reg=${MONO_REGISTRY_PATH:-/etc/mono/registry}
mkdir -p "$reg" "$HOME/.mono/registry"
cp -rn "$here/stubs/registry/LocalMachine" "$reg/"
cp -rn "$here/stubs/registry/CurrentUser" "$HOME/.mono/registry/"

# The Windows folder with its Prefetch files.
mkdir -p "$out/windows"
cp -rn "$here/stubs/windows/Prefetch" "$out/windows/"
export SystemRoot=$out/windows
# The program joins paths with backslashes; this lets Mono read them as separators.
export MONO_IOMAP=all

# The stores of the service manager and the disks, kept beside the program once they are there.
cp -n "$here/stubs/services/services.txt" "$here/stubs/disks/disks.txt" "$out/"

# Windows programs started by name.
export PATH=$here/stubs/bin:$PATH

# The update server: the file that holds the newest version number.
sed -i "/name=\"UpdateURL\"/{n;s|<value>.*</value>|<value>file://$here/stubs/update/version.txt</value>|}" "$out/SMGRpro.exe.config"

# The launcher named after the assembly, which the program starts again after a change of its
# start-up entries.
printf '#!/bin/sh\nexec mono "%s/SMGRpro.exe" "$@"\n' "$out" > "$out/SMGRpro"
chmod +x "$out/SMGRpro"
export PATH=$out:$PATH

cd "$out"
exec SMGRpro "$@"
