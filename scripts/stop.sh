#!/usr/bin/env bash
# Stops what scripts/start.sh started.
exec bash "$(dirname "$0")/stack.sh" down app
