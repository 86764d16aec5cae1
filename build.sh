#!/usr/bin/env bash
# Restores and builds every part (net48) and lays out the runnable app folder app/:
# app/bin (the exe, its libraries, images, parts), app/ini/config.xml, app/Data, app/Template.
set -e
cd "$(dirname "$0")"
dotnet build jpco.sln -nologo -v q
mkdir -p app
cp -rn 006_jpco/app/. app/
mkdir -p app/bin/Temp app/Data/DB app/Data/図面 app/Data/間取図 app/Data/案内図 app/Data/部品 \
         app/Data/部屋 app/Data/建具 app/Data/住宅設備 app/Template/賃貸
stubs/unlha32/build.sh app/bin
