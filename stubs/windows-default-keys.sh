#!/bin/sh
# Stand-in for the Windows host's default registry keys. Every Windows machine has the Run and
# RunOnce keys of HKLM and HKCU; a fresh Mono registry has none. This lays out the four empty
# keys where they are missing (Mono keeps a key as a lower-case folder) and creates no values.
lm=${MONO_REGISTRY_PATH:-/etc/mono/registry}/LocalMachine/software/microsoft/windows/currentversion
cu=$HOME/.mono/registry/CurrentUser/software/microsoft/windows/currentversion
mkdir -p "$lm/run" "$lm/runonce" "$cu/run" "$cu/runonce"
