#!/bin/bash
# Installs what a new Debian 12 machine needs: Mono's ASP.NET host, nginx, PostgreSQL, and the page's jQuery files.
set -euo pipefail
cd "$(dirname "$0")/.."

apt-get update
DEBIAN_FRONTEND=noninteractive apt-get install -y --no-install-recommends \
    mono-runtime mono-fastcgi-server4 libmono-system-web-extensions4.0-cil nginx postgresql curl

npm ci
mkdir -p src/jqueryui/js src/jqueryui/css/cupertino
cp node_modules/jquery/jquery.js src/jqueryui/js/jquery-1.9.0.js
cp node_modules/components-jqueryui/jquery-ui.js src/jqueryui/js/jquery-ui-1.10.0.custom.js
cp node_modules/components-jqueryui/themes/cupertino/jquery-ui.css src/jqueryui/css/cupertino/jquery-ui-1.10.0.custom.css
cp -r node_modules/components-jqueryui/themes/cupertino/images src/jqueryui/css/cupertino/
