#!/bin/sh
# Stand-in for the Windows host's defaults. Every Windows machine has the Run and RunOnce keys of
# HKLM and HKCU, and every user profile a Desktop folder; a fresh Mono registry and profile have
# none. This lays out the four empty keys (Mono keeps a key as a lower-case folder) and the empty
# folder that Mono gives as the desktop ($HOME/Desktop) where they are missing, and creates
# nothing in them.
lm=${MONO_REGISTRY_PATH:-/etc/mono/registry}/LocalMachine/software/microsoft/windows/currentversion
cu=$HOME/.mono/registry/CurrentUser/software/microsoft/windows/currentversion
mkdir -p "$lm/run" "$lm/runonce" "$cu/run" "$cu/runonce" "$HOME/Desktop"
