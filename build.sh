#!/usr/bin/env bash
# Builds the site into src/bin, and copies the npm packages' scripts into src/App_JScript.
set -euo pipefail
cd "$(dirname "$0")"
npm ci --no-audit --no-fund --loglevel=error
cp node_modules/jquery/dist/jquery.min.js src/App_JScript/jquery-3.4.1.min.js
dotnet build src/App.vbproj -nologo -v quiet
