#!/bin/sh
# Starts Sanitary Book Manager under Mono from its build output folder (Mono finds the sc.exe and cmd.exe
# stand-ins in the current folder), with the global server setting (My.Settings.GlobalServer) pointed at
# this machine. The setting is user-scoped: Mono keeps it in
# ~/.local/share/<company>/<exe>_Url_<sha1 of the exe's file URL>/user.config.
set -e
cd "$(dirname "$0")/src/bin/Debug/net48"
EXE="Sanitary Book Manager.exe"
HASH=$(printf 'file://%s' "$PWD/$EXE" | sed 's/ /%20/g' | sha1sum | cut -d' ' -f1)
CONF="$HOME/.local/share/Sanitary Book Manager/${EXE}_Url_$HASH/user.config"
if [ -f "$CONF" ]; then
    perl -0pi -e 's#(name="GlobalServer"[^>]*>\s*<value>)[^<]*#${1}127.0.0.1#' "$CONF"
else
    mkdir -p "$(dirname "$CONF")"
    cat > "$CONF" <<'XML'
<?xml version="1.0" encoding="utf-8"?>
<configuration>
  <configSections>
    <sectionGroup name="userSettings" type="System.Configuration.UserSettingsGroup, System, Version=4.0.0.0, Culture=neutral, PublicKeyToken=b77a5c561934e089">
      <section name="Sanitary_Book_Manager.My.MySettings" type="System.Configuration.ClientSettingsSection, System, Version=4.0.0.0, Culture=neutral, PublicKeyToken=b77a5c561934e089" requirePermission="false" />
    </sectionGroup>
  </configSections>
  <userSettings>
    <Sanitary_Book_Manager.My.MySettings>
      <setting name="GlobalServer" serializeAs="String">
        <value>127.0.0.1</value>
      </setting>
    </Sanitary_Book_Manager.My.MySettings>
  </userSettings>
</configuration>
XML
fi
# Mono 6.8 saves each user setting still at its built-in default as an empty value (the next start reads
# Language as ""), while a value present in user.config survives saves: the settings with a non-empty
# default (My/Settings.settings) get it here where they are missing or empty; the appcast feed
# (My.Settings.AppcastUrl) is pointed at a local feed on this machine.
for SETTING in Language=en days=180 ad=False update=True AppcastUrl=http://127.0.0.1:8765/appcast.json; do
    export NAME="${SETTING%%=*}" VALUE="${SETTING#*=}"
    perl -0pi -e 's#(name="$ENV{NAME}"[^>]*>\s*<value)(>\s*</value>|\s*/>)#$1>$ENV{VALUE}</value>#;
        s#(<Sanitary_Book_Manager.My.MySettings>)#$1\n      <setting name="$ENV{NAME}" serializeAs="String">\n        <value>$ENV{VALUE}</value>\n      </setting>#
            unless /name="$ENV{NAME}"/' "$CONF"
done
MONO_IOMAP=all exec mono "$EXE" "$@"
