#!/bin/sh
# Lays out a game folder for a run of the admin tool (stand-ins, not the game):
#   DIR/bin/dedicated\xrEngine.exe   the server stand-in (xrEngine.c), started as dedicated/xrEngine.exe
#   DIR/bin\xrEngine.exe             the client stand-in (xrEngine.c), started as bin/xrEngine.exe
#   DIR/bin/stalker_ccs.exe + .ini   the controller stand-in, a link to the server: started as
#                                    "/wait <launch line>" it is that server; and its settings
#   DIR/bin/xrsace2_1510.exe         the anti-cheat launcher stand-in, a link to the client: started, it
#                                    is the client with the arguments it was given
#   DIR/bin/fsgame.ltx               points $app_data_root$ at DIR/userdata\ (screenshots, user.ltx)
#   DIR/mp                           two map files with level_name and level_ver lines
# The backslashes are part of the file names: the kernel reports a program started through a
# link under its real name, which is what the tool's process scans look for right after it starts
# the controller or the anti-cheat launcher.
# Usage: stubs/make-game.sh DIR
set -e
dir=$1
[ -n "$dir" ] || { echo "usage: $0 DIR" >&2; exit 2; }
src=$(cd "$(dirname "$0")" && pwd)
mkdir -p "$dir/bin/dedicated" "$dir/mp" "$dir/userdata/Screenshots"
dir=$(cd "$dir" && pwd)
cc -O2 -o "$dir/bin/dedicated\\xrEngine.exe" "$src/xrEngine.c"
cp "$dir/bin/dedicated\\xrEngine.exe" "$dir/bin\\xrEngine.exe"
ln -sf "../dedicated\\xrEngine.exe" "$dir/bin/dedicated/xrEngine.exe"
ln -sf "../bin\\xrEngine.exe" "$dir/bin/xrEngine.exe"
ln -sf "dedicated\\xrEngine.exe" "$dir/bin/stalker_ccs.exe"
ln -sf "../bin\\xrEngine.exe" "$dir/bin/xrsace2_1510.exe"
printf '$app_data_root$=true|false|%s/userdata\\\n' "$dir" > "$dir/bin/fsgame.ltx"
printf 'mm_net_player_name Strelok\nmouse_sens 0.12\ng_always_run on\n' > "$dir/userdata/user.ltx"
# MapInfo reads the first 255 characters, so each map file holds at least that many.
pad=$(printf '%0300d' 0)
printf 'level_name = mp_firestation\rlevel_ver = 1.0\r\n%s\n' "$pad" > "$dir/mp/mp_firestation.map"
printf 'level_name = mp_pool\rlevel_ver = 1.1\r\n%s\n' "$pad" > "$dir/mp/mp_pool.map"
cat > "$dir/bin/stalker_ccs.ini" <<'INI'
[settings]
ServerRules=%c[1,255,0,0]Play fair
InitialMoney=5000
FreezeTime=0
DisableRename=1
AutoCheckEnable=1
HighlightClients=0
ForceAntiCheat=0
ActivateRules=5
StrongSync=3
DenyObject=25/26/43
SetTimeBan=60/120/1440
MapItem1=Firestation/mp_firestation 1.0
MapItem2=Pool/mp_pool 1.0
KickReason1=Cheats
KickReason2=Abuse
INI
echo "$dir"
